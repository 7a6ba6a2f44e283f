/*
 * Exposes each of the form's controls through a property backed by a private field. Plain
 * properties store and return that field. Properties for controls with events detach the named
 * handler from the control currently held, store the new control, then attach the handler to it.
 * That order means reassigning a control moves the subscription instead of leaving it on the old
 * instance or adding it twice. Every setter is marked Synchronized, so concurrent assignments on
 * the same form instance run one at a time.
 */
using System;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using ElveTra;
using System.IO.Compression;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{
		#region Windows_Form_Designer_generated_code

		/// <summary>
		/// Holds a text box with no event wiring, so the setter only replaces the field; edits to
		/// this box trigger nothing through these properties.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txTownedPropertyValue
		{
			get
			{
				return _txTownedPropertyValue;
			}

			// MethodImplOptions.Synchronized on an instance accessor locks the form instance for
			// the whole setter, so the detach, store and attach steps in the event-wiring setters
			// cannot interleave with another setter on the same form.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txTownedPropertyValue = value;
			}
		}
		/// <summary>
		/// Holds a display label; it raises nothing and the getter just returns the stored
		/// instance.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label65
		{
			get
			{
				return _Label65;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}
		/// <summary>
		/// Routes the Click of whichever button is assigned here to cmdDetailsOfCoOwner_Click,
		/// moving the subscription whenever the button is replaced.
		/// </summary>
		internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
		{
			get
			{
				return _cmdDetailsOfCoOwner;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Builds the delegate before either null check so the same method is both removed
				// and added; -= matches on target and method, so this new delegate still removes
				// the subscription made by an earlier assignment.
				System.EventHandler handler = cmdDetailsOfCoOwner_Click;
				// On the first assignment the field is still null, so there is nothing to detach
				// and this branch is skipped.
				if (_cmdDetailsOfCoOwner != null)
				{
					_cmdDetailsOfCoOwner.Click -= handler;
				}

				// The field is overwritten only after the old control has been unhooked, so the
				// old control never keeps calling the handler after being replaced.
				_cmdDetailsOfCoOwner = value;
				// Assigning null leaves the old button detached and hooks nothing, so the property
				// can be cleared without an exception.
				if (_cmdDetailsOfCoOwner != null)
				{
					_cmdDetailsOfCoOwner.Click += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label137
		{
			get
			{
				return _Label137;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label137 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label138
		{
			get
			{
				return _Label138;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label140
		{
			get
			{
				return _Label140;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label140 = value;
			}
		}
		/// <summary>
		/// Wires this box's TextChanged to txtTotalHousePropIncome_TextChanged, the same method
		/// txtTotalHousePropIncome uses, so an edit in either box runs that one handler with a
		/// different sender.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtRentEarlierYear
		{
			get
			{
				return _txtRentEarlierYear;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate targets txtTotalHousePropIncome_TextChanged, not a method named for
				// this box; a handler that reads its sender sees either this box or the total box.
				System.EventHandler handler = txtTotalHousePropIncome_TextChanged;
				if (_txtRentEarlierYear != null)
				{
					_txtRentEarlierYear.TextChanged -= handler;
				}

				_txtRentEarlierYear = value;
				if (_txtRentEarlierYear != null)
				{
					_txtRentEarlierYear.TextChanged += handler;
				}
			}
		}
		/// <summary>
		/// Attaches txtHousePropIncome_TextChanged, a handler of its own, unlike the rent box
		/// above, which shares the total box's handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHousePropIncome
		{
			get
			{
				return _txtHousePropIncome;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The same detach, store, attach sequence as the other wired properties; replacing
				// the box moves the TextChanged subscription to the new instance.
				System.EventHandler handler = txtHousePropIncome_TextChanged;
				if (_txtHousePropIncome != null)
				{
					_txtHousePropIncome.TextChanged -= handler;
				}

				_txtHousePropIncome = value;
				if (_txtHousePropIncome != null)
				{
					_txtHousePropIncome.TextChanged += handler;
				}
			}
		}
		/// <summary>
		/// No events are wired here, so text placed in this box, whether typed or written by code,
		/// runs no handler through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalInterestPayable
		{
			get
			{
				return _txtTotalInterestPayable;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalInterestPayable = value;
			}
		}
		/// <summary>
		/// Plain storage for a text box; like the neighbouring total boxes it has no TextChanged
		/// subscription.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
		{
			get
			{
				return _txtTotalAnnualLetableValue;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalAnnualLetableValue = value;
			}
		}
		/// <summary>
		/// Plain storage; setting its Text from code triggers no handler wired by these properties.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotal30Perct
		{
			get
			{
				return _txtTotal30Perct;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotal30Perct = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtRentUnrealised
		{
			get
			{
				return _txtRentUnrealised;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRentUnrealised = value;
			}
		}
		/// <summary>
		/// Plain storage with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalBalance
		{
			get
			{
				return _txtTotalBalance;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalBalance = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
		{
			get
			{
				return _txtTaxesPaidToLA;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxesPaidToLA = value;
			}
		}
		/// <summary>
		/// Shares txtTotalHousePropIncome_TextChanged with txtRentEarlierYear; each of the two
		/// setters manages only its own control's subscription, so replacing one box does not touch
		/// the other's.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
		{
			get
			{
				return _txtTotalHousePropIncome;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Replacing this control detaches the handler only from the old total box; the
				// rent box keeps its own subscription to the same method.
				System.EventHandler handler = txtTotalHousePropIncome_TextChanged;
				if (_txtTotalHousePropIncome != null)
				{
					_txtTotalHousePropIncome.TextChanged -= handler;
				}

				_txtTotalHousePropIncome = value;
				if (_txtTotalHousePropIncome != null)
				{
					_txtTotalHousePropIncome.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
		{
			get
			{
				return _txtTotalBPlusC;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalBPlusC = value;
			}
		}
		/// <summary>
		/// Plain storage; nothing is raised when it changes.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
		{
			get
			{
				return _txtTotalHPIncome;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalHPIncome = value;
			}
		}
		/// <summary>
		/// Holds a tab page with no events wired, so the setter just stores it.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage8
		{
			get
			{
				return _TabPage8;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage8 = value;
			}
		}
		/// <summary>
		/// Plain storage; changes to this box run no handler through this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
		{
			get
			{
				return _txtNetTotalFromBP;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNetTotalFromBP = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label270
		{
			get
			{
				return _Label270;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label270 = value;
			}
		}
		/// <summary>
		/// Holds a FarPoint spread control and wires its Change event to sprBPSetOff_Change through
		/// FarPoint's ChangeEventHandler delegate type.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
		{
			get
			{
				return _sprBPSetOff;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate type has to match the FarPoint Change event signature rather than
				// System.EventHandler, which is why it differs from the text box setters.
				ChangeEventHandler handler = sprBPSetOff_Change;
				if (_sprBPSetOff != null)
				{
					_sprBPSetOff.Change -= handler;
				}

				_sprBPSetOff = value;
				if (_sprBPSetOff != null)
				{
					_sprBPSetOff.Change += handler;
				}
			}
		}

		/// <summary>
		/// Holds the sheet view separately from its spread control; no events are attached to the
		/// sheet itself, so assigning it needs no detach or attach.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
		{
			get
			{
				return _sprBPSetOff_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprBPSetOff_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label179
		{
			get
			{
				return _Label179;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label179 = value;
			}
		}
		/// <summary>
		/// Wires two events, ButtonClicked and Change, to two handlers; both are removed from the
		/// old spread before the field changes and both are added to the new one afterwards.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
		{
			get
			{
				return _sprSchBP;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// ButtonClicked uses FarPoint's EditorNotifyEventHandler while Change uses
				// ChangeEventHandler, so two delegates of different types are built.
				EditorNotifyEventHandler ButtonClickedEventHandler = sprSchBP_ButtonClicked;
				ChangeEventHandler changeEventHandler = sprSchBP_Change;
				// One null check covers both removals because both events belong to the same old
				// control.
				if (_sprSchBP != null)
				{
					_sprSchBP.ButtonClicked -= ButtonClickedEventHandler;
					_sprSchBP.Change -= changeEventHandler;
				}

				_sprSchBP = value;
				// Both additions sit under one check, so a null assignment leaves the property
				// cleared with no subscriptions.
				if (_sprSchBP != null)
				{
					_sprSchBP.ButtonClicked += ButtonClickedEventHandler;
					_sprSchBP.Change += changeEventHandler;
				}
			}
		}

		/// <summary>
		/// Plain storage for the schedule's sheet view; no events are wired on the sheet.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
		{
			get
			{
				return _sprSchBP_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBP_Sheet1 = value;
			}
		}
		/// <summary>
		/// Plain storage for a tab page.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage20
		{
			get
			{
				return _TabPage20;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage20 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label168
		{
			get
			{
				return _Label168;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label168 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label167
		{
			get
			{
				return _Label167;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label167 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage17
		{
			get
			{
				return _TabPage17;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage17 = value;
			}
		}
		/// <summary>
		/// Routes the spread's Change event to sprDeduction35_Change, following the single-event
		/// pattern used for sprBPSetOff.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
		{
			get
			{
				return _sprDeduction35;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler handler = sprDeduction35_Change;
				if (_sprDeduction35 != null)
				{
					_sprDeduction35.Change -= handler;
				}

				_sprDeduction35 = value;
				if (_sprDeduction35 != null)
				{
					_sprDeduction35.Change += handler;
				}
			}
		}

		/// <summary>
		/// Plain storage for the sheet view paired with the spread above.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
		{
			get
			{
				return _sprDeduction35_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction35_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label271
		{
			get
			{
				return _Label271;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label271 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label170
		{
			get
			{
				return _Label170;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label170 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label169
		{
			get
			{
				return _Label169;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label169 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get
			{
				return _TabPage6;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage6 = value;
			}
		}
		/// <summary>
		/// Plain storage; no TextChanged handler is attached to this total box.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
		{
			get
			{
				return _txtTotalCGSTCG;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCGSTCG = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label127
		{
			get
			{
				return _Label127;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label127 = value;
			}
		}
		/// <summary>
		/// Same two-event pattern as sprSchBP, but Change is handled first and ButtonClicked
		/// second; the order has no effect because the two events are independent.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get
			{
				return _sprSTCG;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Both delegates are created up front so the identical pair is removed from the
				// old spread and added to the new one.
				ChangeEventHandler changeEventHandler = sprSTCG_Change;
				EditorNotifyEventHandler ButtonClickedEventHandler = sprSTCG_ButtonClicked;
				if (_sprSTCG != null)
				{
					_sprSTCG.Change -= changeEventHandler;
					_sprSTCG.ButtonClicked -= ButtonClickedEventHandler;
				}

				_sprSTCG = value;
				if (_sprSTCG != null)
				{
					_sprSTCG.Change += changeEventHandler;
					_sprSTCG.ButtonClicked += ButtonClickedEventHandler;
				}
			}
		}

		/// <summary>
		/// Plain storage for the sheet view of the spread above.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			get
			{
				return _sprSTCG_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label66
		{
			get
			{
				return _Label66;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label66 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage15
		{
			get
			{
				return _TabPage15;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage15 = value;
			}
		}
		/// <summary>
		/// Plain storage for a total box with no handlers.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalLTCG
		{
			get
			{
				return _txtTotalLTCG;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalLTCG = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label126
		{
			get
			{
				return _Label126;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label126 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label77
		{
			get
			{
				return _Label77;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label77 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage16
		{
			get
			{
				return _TabPage16;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage16 = value;
			}
		}
		/// <summary>
		/// Unlike the other spreads here, this one has no Change or ButtonClicked wiring, so edits
		/// in it run no handler through this property.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
		{
			get
			{
				return _sprSetOffCY;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY = value;
			}
		}

		/// <summary>
		/// Plain storage for the sheet view paired with sprSetOffCY.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
		{
			get
			{
				return _sprSetOffCY_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSetOffCY_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label108
		{
			get
			{
				return _Label108;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label108 = value;
			}
		}
		/// <summary>
		/// Wires TextChanged to txtTotalCG_TextChanged, so a change to this total's text, typed or
		/// set from code, runs that handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalCG
		{
			get
			{
				return _txtTotalCG;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Detach, store, attach, as in the other wired setters; a null value only
				// detaches.
				System.EventHandler handler = txtTotalCG_TextChanged;
				if (_txtTotalCG != null)
				{
					_txtTotalCG.TextChanged -= handler;
				}

				_txtTotalCG = value;
				if (_txtTotalCG != null)
				{
					_txtTotalCG.TextChanged += handler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label96
		{
			get
			{
				return _Label96;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label96 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label79
		{
			get
			{
				return _Label79;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label79 = value;
			}
		}
		/// <summary>
		/// Wires the tab page's Click event to TabPage7_Click; it is the only tab page in this set
		/// with a handler.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is built from TabPage7_Click before the null checks so the removal
				// and the addition refer to the same method.
				System.EventHandler handler = TabPage7_Click;
				if (_TabPage7 != null)
				{
					_TabPage7.Click -= handler;
				}

				_TabPage7 = value;
				if (_TabPage7 != null)
				{
					_TabPage7.Click += handler;
				}
			}
		}
		/// <summary>
		/// Plain storage for a tab page with no events.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage9
		{
			get
			{
				return _TabPage9;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage9 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label68
		{
			get
			{
				return _Label68;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label68 = value;
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage23
		{
			get
			{
				return _TabPage23;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage23 = value;
			}
		}
		/// <summary>
		/// The txtUD boxes from 1 to 6 are stored without any event wiring, so their setters only
		/// replace the field.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtUD5
		{
			get
			{
				return _txtUD5;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD5 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD6
		{
			get
			{
				return _txtUD6;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD6 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD4
		{
			get
			{
				return _txtUD4;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD4 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD3
		{
			get
			{
				return _txtUD3;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD3 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD2
		{
			get
			{
				return _txtUD2;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD2 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD1
		{
			get
			{
				return _txtUD1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD1 = value;
			}
		}
		/// <summary>
		/// Wires TextChanged to txtTotalSch10AA_TextChanged; replacing the box moves the
		/// subscription to the new instance.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
		{
			get
			{
				return _txtTotalSch10AA;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// As with the other single-event setters, the handler is removed from the old box
				// before the field is overwritten, so it is never subscribed twice.
				System.EventHandler handler = txtTotalSch10AA_TextChanged;
				if (_txtTotalSch10AA != null)
				{
					_txtTotalSch10AA.TextChanged -= handler;
				}

				_txtTotalSch10AA = value;
				if (_txtTotalSch10AA != null)
				{
					_txtTotalSch10AA.TextChanged += handler;
				}
			}
		}

		#endregion
	}
}
