/*
 * Holds the private fields and internal wrapper properties through which the form reaches its
 * combo boxes, text boxes, labels, tab pages and spreadsheet controls with their sheets. Each
 * field carries AccessedThroughProperty, which names the property that wraps it, so the rest of
 * the form reads and assigns controls through those properties. Most setters just store the value,
 * but those of five spreadsheet controls and five text boxes also move the form's event handlers:
 * they unhook the handlers from the control held now, store the new control, then hook the same
 * handlers onto it. Assigning one of these controls through its property, not its field, is
 * therefore what keeps its events wired. Every setter is marked Synchronized, so on one form
 * instance the assignments run one at a time under a lock on that instance.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Drawing.Drawing2D;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{
		/// <summary>
		/// The attribute's string must match the property name exactly; it ties this private field
		/// to the cboChangeInAccounting property that wraps it.
		/// </summary>
		[AccessedThroughProperty("cboChangeInAccounting")]
		private ComboBox _cboChangeInAccounting;

		[AccessedThroughProperty("cboAccountingMethod")]
		private ComboBox _cboAccountingMethod;

		[AccessedThroughProperty("txtNoOfBranches")]
		private TextBox _txtNoOfBranches;

		[AccessedThroughProperty("TabPage14")]
		private TabPage _TabPage14;

		/// <summary>
		/// Assign this control through the sprCurrYearSetoff property; writing the field directly
		/// would skip the setter, so the Change handler would stay on the old control and never
		/// reach the new one.
		/// </summary>
		[AccessedThroughProperty("sprCurrYearSetoff")]
		private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

		/// <summary>
		/// The sheet fields have plain setters, so replacing a sheet view moves no handler; events
		/// are wired on the spread control that owns the sheet.
		/// </summary>
		[AccessedThroughProperty("sprCurrYearSetoff_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

		[AccessedThroughProperty("Label590")]
		private Label _Label590;

		[AccessedThroughProperty("Label48")]
		private Label _Label48;

		[AccessedThroughProperty("Label49")]
		private Label _Label49;

		[AccessedThroughProperty("Label50")]
		private Label _Label50;

		[AccessedThroughProperty("txtIncChargableSal")]
		private TextBox _txtIncChargableSal;

		[AccessedThroughProperty("txtTotalTDS16")]
		private TextBox _txtTotalTDS16;

		[AccessedThroughProperty("Label604")]
		private Label _Label604;

		[AccessedThroughProperty("Label605")]
		private Label _Label605;

		[AccessedThroughProperty("Label606")]
		private Label _Label606;

		[AccessedThroughProperty("Label607")]
		private Label _Label607;

		[AccessedThroughProperty("Label608")]
		private Label _Label608;

		[AccessedThroughProperty("Label609")]
		private Label _Label609;

		[AccessedThroughProperty("Label610")]
		private Label _Label610;

		/// <summary>
		/// Set through sprTDS16 so its MouseDown handler is moved along with the control.
		/// </summary>
		[AccessedThroughProperty("sprTDS16")]
		private FarPoint.Win.Spread.FpSpread _sprTDS16;

		[AccessedThroughProperty("sprTDS16_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTDS16_Sheet1;

		[AccessedThroughProperty("Label611")]
		private Label _Label611;

		[AccessedThroughProperty("txtTotalSATax")]
		private TextBox _txtTotalSATax;

		[AccessedThroughProperty("Label616")]
		private Label _Label616;

		/// <summary>
		/// Set through sprAdvanceTax, whose setter moves three handlers at once.
		/// </summary>
		[AccessedThroughProperty("sprAdvanceTax")]
		private FarPoint.Win.Spread.FpSpread _sprAdvanceTax;

		[AccessedThroughProperty("sprAdvanceTax_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprAdvanceTax_Sheet1;

		[AccessedThroughProperty("txtSellerTDS")]
		private TextBox _txtSellerTDS;

		[AccessedThroughProperty("Label614")]
		private Label _Label614;

		[AccessedThroughProperty("txtTDS16A")]
		private TextBox _txtTDS16A;

		[AccessedThroughProperty("Label615")]
		private Label _Label615;

		[AccessedThroughProperty("Label617")]
		private Label _Label617;

		[AccessedThroughProperty("Label618")]
		private Label _Label618;

		/// <summary>
		/// Set through sprTCS, which carries the most handlers of any control here, seven in all.
		/// </summary>
		[AccessedThroughProperty("sprTCS")]
		private FarPoint.Win.Spread.FpSpread _sprTCS;

		[AccessedThroughProperty("sprTCS_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

		[AccessedThroughProperty("txtTotalTCS")]
		private TextBox _txtTotalTCS;

		[AccessedThroughProperty("Label619")]
		private Label _Label619;

		[AccessedThroughProperty("Label620")]
		private Label _Label620;

		[AccessedThroughProperty("TabPage17")]
		private TabPage _TabPage17;

		[AccessedThroughProperty("TabPage18")]
		private TabPage _TabPage18;

		[AccessedThroughProperty("cboTR")]
		private ComboBox _cboTR;

		[AccessedThroughProperty("Label60")]
		private Label _Label60;

		[AccessedThroughProperty("Label80")]
		private Label _Label80;

		[AccessedThroughProperty("txtTotalTaxRefund")]
		private TextBox _txtTotalTaxRefund;

		[AccessedThroughProperty("Label81")]
		private Label _Label81;

		[AccessedThroughProperty("txtTaxReliefAY")]
		private TextBox _txtTaxReliefAY;

		[AccessedThroughProperty("Label82")]
		private Label _Label82;

		[AccessedThroughProperty("txtTxReliefUS90A")]
		private TextBox _txtTxReliefUS90A;

		[AccessedThroughProperty("txtTotTaxOnFSI")]
		private TextBox _txtTotTaxOnFSI;

		[AccessedThroughProperty("Label83")]
		private Label _Label83;

		[AccessedThroughProperty("txtTotIncDTANotAppl")]
		private TextBox _txtTotIncDTANotAppl;

		[AccessedThroughProperty("txtTotIncDTAAppl")]
		private TextBox _txtTotIncDTAAppl;

		[AccessedThroughProperty("Label84")]
		private Label _Label84;

		[AccessedThroughProperty("Label621")]
		private Label _Label621;

		[AccessedThroughProperty("Label622")]
		private Label _Label622;

		[AccessedThroughProperty("TabPage19")]
		private TabPage _TabPage19;

		[AccessedThroughProperty("Label630")]
		private Label _Label630;

		[AccessedThroughProperty("TabPage20")]
		private TabPage _TabPage20;

		[AccessedThroughProperty("Label631")]
		private Label _Label631;

		[AccessedThroughProperty("sprSchBP")]
		private FarPoint.Win.Spread.FpSpread _sprSchBP;

		[AccessedThroughProperty("sprSchBP_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;

		[AccessedThroughProperty("Label633")]
		private Label _Label633;

		/// <summary>
		/// Plain wrapper: the getter returns the field and the setter stores the value with no
		/// event wiring, so nothing is lost by replacing this combo box.
		/// </summary>
		internal virtual ComboBox cboChangeInAccounting
		{
			get
			{
				return _cboChangeInAccounting;
			}
			// Synchronized locks on the form instance for the whole setter, so two threads
			// assigning controls on the same form wait for each other.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboChangeInAccounting = value;
			}
		}

		internal virtual ComboBox cboAccountingMethod
		{
			get
			{
				return _cboAccountingMethod;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAccountingMethod = value;
			}
		}

		internal virtual TextBox txtNoOfBranches
		{
			get
			{
				return _txtNoOfBranches;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNoOfBranches = value;
			}
		}

		internal virtual TabPage TabPage14
		{
			get
			{
				return _TabPage14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage14 = value;
			}
		}

		/// <summary>
		/// Keeps the form's sprCurrYearSetoff_Change handler attached to whichever spread control
		/// is held, following the control when it is replaced.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
		{
			get
			{
				return _sprCurrYearSetoff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call; removing it still finds the earlier
				// subscription, because delegates to the same method on the same target compare
				// equal.
				FarPoint.Win.Spread.ChangeEventHandler pcv = new FarPoint.Win.Spread.ChangeEventHandler(sprCurrYearSetoff_Change);
				// The local reuses the property's name and holds the control held before this
				// assignment, not the incoming value.
				FarPoint.Win.Spread.FpSpread sprCurrYearSetoff = _sprCurrYearSetoff;
				// On the first assignment the field is still null, so there is nothing to detach
				// and this block is skipped.
				if (sprCurrYearSetoff != null)
				{
					// Detaching first means the replaced control stops calling into the form, and
					// it means assigning the same control twice leaves one Change subscription,
					// not two: remove takes it to zero, add brings it back to one.
					sprCurrYearSetoff.Change -= pcv;
				}
				// The field is stored before it is read back into the local, so the subscription
				// below goes to the new control.
				_sprCurrYearSetoff = value;
				sprCurrYearSetoff = _sprCurrYearSetoff;
				// Assigning null leaves the old control detached and the field null, with no
				// handler attached anywhere.
				if (sprCurrYearSetoff != null)
				{
					sprCurrYearSetoff.Change += pcv;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
		{
			get
			{
				return _sprCurrYearSetoff_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCurrYearSetoff_Sheet1 = value;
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

		internal virtual Label Label48
		{
			get
			{
				return _Label48;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		internal virtual Label Label49
		{
			get
			{
				return _Label49;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}

		internal virtual Label Label50
		{
			get
			{
				return _Label50;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}

		internal virtual TextBox txtIncChargableSal
		{
			get
			{
				return _txtIncChargableSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtIncChargableSal = value;
			}
		}

		internal virtual TextBox txtTotalTDS16
		{
			get
			{
				return _txtTotalTDS16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTDS16 = value;
			}
		}

		internal virtual Label Label604
		{
			get
			{
				return _Label604;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label604 = value;
			}
		}

		internal virtual Label Label605
		{
			get
			{
				return _Label605;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label605 = value;
			}
		}

		internal virtual Label Label606
		{
			get
			{
				return _Label606;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label606 = value;
			}
		}

		internal virtual Label Label607
		{
			get
			{
				return _Label607;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label607 = value;
			}
		}

		internal virtual Label Label608
		{
			get
			{
				return _Label608;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label608 = value;
			}
		}

		internal virtual Label Label609
		{
			get
			{
				return _Label609;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label609 = value;
			}
		}

		internal virtual Label Label610
		{
			get
			{
				return _Label610;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label610 = value;
			}
		}

		/// <summary>
		/// Same detach-store-attach pattern, here moving only the MouseDown handler.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16
		{
			get
			{
				return _sprTDS16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// MouseEventHandler is the standard Windows Forms delegate; the method group
				// converts to it implicitly.
				MouseEventHandler mouseDownHandler = sprTDS16_MouseDown;
				FarPoint.Win.Spread.FpSpread sprTDS = _sprTDS16;
				if (sprTDS != null)
				{
					sprTDS.MouseDown -= mouseDownHandler;
				}
				_sprTDS16 = value;
				sprTDS = _sprTDS16;
				if (sprTDS != null)
				{
					sprTDS.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS16_Sheet1
		{
			get
			{
				return _sprTDS16_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS16_Sheet1 = value;
			}
		}

		internal virtual Label Label611
		{
			get
			{
				return _Label611;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label611 = value;
			}
		}

		internal virtual TextBox txtTotalSATax
		{
			get
			{
				return _txtTotalSATax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalSATax = value;
			}
		}

		internal virtual Label Label616
		{
			get
			{
				return _Label616;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label616 = value;
			}
		}

		/// <summary>
		/// Moves the Advance, Change and MouseDown handlers together, so all three always sit on
		/// the same control.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprAdvanceTax
		{
			get
			{
				return _sprAdvanceTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprAdvanceTax_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprAdvanceTax_Change;
				MouseEventHandler mouseDownHandler = sprAdvanceTax_MouseDown;
				// Every handler is removed from the old control before the field changes, so none
				// of the three stays behind on it.
				FarPoint.Win.Spread.FpSpread fpSpread = _sprAdvanceTax;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceHandler;
					fpSpread.Change -= changeHandler;
					fpSpread.MouseDown -= mouseDownHandler;
				}
				_sprAdvanceTax = value;
				fpSpread = _sprAdvanceTax;
				// All three handlers are added back in the same order, so reassigning the same
				// control keeps one subscription per event.
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceHandler;
					fpSpread.Change += changeHandler;
					fpSpread.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprAdvanceTax_Sheet1
		{
			get
			{
				return _sprAdvanceTax_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprAdvanceTax_Sheet1 = value;
			}
		}

		/// <summary>
		/// Unlike txtTotalSATax above, this text box has a TextChanged handler that follows it
		/// through the setter.
		/// </summary>
		internal virtual TextBox txtSellerTDS
		{
			get
			{
				return _txtSellerTDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// TextChanged is raised whenever the Text property changes, including when the
				// form sets it in code, so the handler runs for code-driven updates as well as for
				// typing.
				EventHandler eventHandler = txtSellerTDS_TextChanged;
				TextBox textBox = _txtSellerTDS;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtSellerTDS = value;
				textBox = _txtSellerTDS;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label614
		{
			get
			{
				return _Label614;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label614 = value;
			}
		}

		/// <summary>
		/// Same TextChanged wiring as txtSellerTDS, applied to txtTDS16A_TextChanged.
		/// </summary>
		internal virtual TextBox txtTDS16A
		{
			get
			{
				return _txtTDS16A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTDS16A_TextChanged;
				TextBox textBox = _txtTDS16A;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTDS16A = value;
				textBox = _txtTDS16A;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label615
		{
			get
			{
				return _Label615;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label615 = value;
			}
		}

		internal virtual Label Label617
		{
			get
			{
				return _Label617;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label617 = value;
			}
		}

		internal virtual Label Label618
		{
			get
			{
				return _Label618;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label618 = value;
			}
		}

		/// <summary>
		/// Moves seven handlers: the spread's Advance and Change events, the MouseDown, Enter and
		/// Leave events it inherits from Control, and the editor notifications ComboCloseUp and
		/// EditChange.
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
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprTCS_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprTCS_Change;
				MouseEventHandler mouseDownHandler = sprTCS_MouseDown;
				EventHandler enterHandler = sprTCS_Enter;
				EventHandler leaveHandler = sprTCS_Leave;
				// ComboCloseUp and EditChange share the EditorNotifyEventHandler delegate type, so
				// two separate locals keep them apart.
				FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprTCS_ComboCloseUp;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprTCS_EditChange;
				// Despite its name this local holds the FpSpread control itself, not a SheetView.
				FarPoint.Win.Spread.FpSpread spSheet1 = _sprTCS;
				// Detaching all seven together keeps the old control from raising any of them into
				// the form after it is replaced.
				if (spSheet1 != null)
				{
					spSheet1.Advance -= advanceHandler;
					spSheet1.Change -= changeHandler;
					spSheet1.MouseDown -= mouseDownHandler;
					spSheet1.Enter -= enterHandler;
					spSheet1.Leave -= leaveHandler;
					spSheet1.ComboCloseUp -= comboCloseUpHandler;
					spSheet1.EditChange -= editChangeHandler;
				}
				_sprTCS = value;
				spSheet1 = _sprTCS;
				// Every handler removed above is added back here, one subscription per event on
				// the new control.
				if (spSheet1 != null)
				{
					spSheet1.Advance += advanceHandler;
					spSheet1.Change += changeHandler;
					spSheet1.MouseDown += mouseDownHandler;
					spSheet1.Enter += enterHandler;
					spSheet1.Leave += leaveHandler;
					spSheet1.ComboCloseUp += comboCloseUpHandler;
					spSheet1.EditChange += editChangeHandler;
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
		/// TextChanged on this total box is routed to txtTotalTCS_TextChanged, and the setter keeps
		/// that link when the box is replaced.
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
				EventHandler eventHandler = txtTotalTCS_TextChanged;
				TextBox textBox = _txtTotalTCS;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotalTCS = value;
				textBox = _txtTotalTCS;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label619
		{
			get
			{
				return _Label619;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label619 = value;
			}
		}

		internal virtual Label Label620
		{
			get
			{
				return _Label620;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label620 = value;
			}
		}

		internal virtual TabPage TabPage17
		{
			get
			{
				return _TabPage17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage17 = value;
			}
		}

		internal virtual TabPage TabPage18
		{
			get
			{
				return _TabPage18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage18 = value;
			}
		}

		internal virtual ComboBox cboTR
		{
			get
			{
				return _cboTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboTR = value;
			}
		}

		internal virtual Label Label60
		{
			get
			{
				return _Label60;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label60 = value;
			}
		}

		internal virtual Label Label80
		{
			get
			{
				return _Label80;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label80 = value;
			}
		}

		/// <summary>
		/// Plain wrapper with no handler; assigning Text on this box triggers nothing in the
		/// setters shown here.
		/// </summary>
		internal virtual TextBox txtTotalTaxRefund
		{
			get
			{
				return _txtTotalTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxRefund = value;
			}
		}

		internal virtual Label Label81
		{
			get
			{
				return _Label81;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label81 = value;
			}
		}

		internal virtual TextBox txtTaxReliefAY
		{
			get
			{
				return _txtTaxReliefAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxReliefAY = value;
			}
		}

		internal virtual Label Label82
		{
			get
			{
				return _Label82;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label82 = value;
			}
		}

		internal virtual TextBox txtTxReliefUS90A
		{
			get
			{
				return _txtTxReliefUS90A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTxReliefUS90A = value;
			}
		}

		internal virtual TextBox txtTotTaxOnFSI
		{
			get
			{
				return _txtTotTaxOnFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotTaxOnFSI = value;
			}
		}

		internal virtual Label Label83
		{
			get
			{
				return _Label83;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label83 = value;
			}
		}

		/// <summary>
		/// These two text boxes each move their own TextChanged handler, so each box keeps its
		/// handler when either is replaced.
		/// </summary>
		internal virtual TextBox txtTotIncDTANotAppl
		{
			get
			{
				return _txtTotIncDTANotAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotIncDTANotAppl_TextChanged;
				TextBox textBox = _txtTotIncDTANotAppl;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotIncDTANotAppl = value;
				textBox = _txtTotIncDTANotAppl;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtTotIncDTAAppl
		{
			get
			{
				return _txtTotIncDTAAppl;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtTotIncDTAAppl_TextChanged;
				TextBox textBox = _txtTotIncDTAAppl;
				if (textBox != null)
				{
					textBox.TextChanged -= eventHandler;
				}
				_txtTotIncDTAAppl = value;
				textBox = _txtTotIncDTAAppl;
				if (textBox != null)
				{
					textBox.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label84
		{
			get
			{
				return _Label84;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label84 = value;
			}
		}

		internal virtual Label Label621
		{
			get
			{
				return _Label621;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label621 = value;
			}
		}

		internal virtual Label Label622
		{
			get
			{
				return _Label622;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label622 = value;
			}
		}

		internal virtual TabPage TabPage19
		{
			get
			{
				return _TabPage19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage19 = value;
			}
		}

		internal virtual Label Label630
		{
			get
			{
				return _Label630;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label630 = value;
			}
		}

		internal virtual TabPage TabPage20
		{
			get
			{
				return _TabPage20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage20 = value;
			}
		}

		internal virtual Label Label631
		{
			get
			{
				return _Label631;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label631 = value;
			}
		}

		/// <summary>
		/// Moves the Change handler and the ButtonClicked editor notification; these are the only
		/// two events wired on this control.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
		{
			get
			{
				return _sprSchBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSchBP_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchBP_ButtonClicked;
				// The old control is read before the field changes, so its handlers can be removed
				// from the right instance.
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.Change -= changeEventHandler;
					fpSpread.ButtonClicked -= editorNotifyEventHandler;
				}
				// Storing null here leaves both handlers removed from the previous control and
				// attached to none.
				_sprSchBP = value;
				fpSpread = _sprSchBP;
				if (fpSpread != null)
				{
					fpSpread.Change += changeEventHandler;
					fpSpread.ButtonClicked += editorNotifyEventHandler;
				}
			}
		}

		/// <summary>
		/// Plain setter like the other sheet fields; the handlers stay on sprSchBP, not on this
		/// sheet view.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
		{
			get
			{
				return _sprSchBP_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBP_Sheet1 = value;
			}
		}

		/// <summary>
		/// The last wrapper, a plain getter and setter with no event wiring, like every label
		/// property in this form.
		/// </summary>
		internal virtual Label Label633
		{
			get
			{
				return _Label633;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label633 = value;
			}
		}
	}
}
