/*
 * Holds the controls of one form as properties, each backed by a private field, so that assigning
 * a control also moves the form's event handlers onto it. Panel, tab page and label setters only
 * store the value. The tab control, navigation buttons, tool tip and income text box setters first
 * detach their handlers from the control they held, then store the new one, then attach the
 * handlers if it is not null. Several text boxes share one handler and two carry two handlers, so
 * editing one box can run code named after another. Every setter is synchronized, while the
 * getters read the field without a lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Plain wrapper: the getter returns the backing field and the setter stores the value with
		/// no event wiring, so replacing the panel needs no cleanup.
		/// </summary>
		internal virtual System.Windows.Forms.Panel Panel3
		{
			get { return _Panel3; }
			// For an instance member, MethodImplOptions.Synchronized takes a lock on this form for
			// the whole setter, so two threads cannot interleave detach, store and attach; the
			// getter has no such lock.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Panel3 = value; }
		}
		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			get { return _TabControl1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The delegates are built fresh on each call; removing them from the old control
				// still works because delegates compare equal when they share target and method,
				// so a new instance matches the one added earlier.
				DrawItemEventHandler DrawItem = TabControl1_DrawItem;
				EventHandler Click = TabControl1_Click;
				// Detach before replacing so the old control, if still alive elsewhere, stops
				// raising DrawItem and Click into this form; skipping this would leave the
				// handlers firing from a control the form no longer holds.
				if (_TabControl1 != null)
				{
					_TabControl1.DrawItem -= DrawItem;
					_TabControl1.Click -= Click;
				}

				// The store sits between detach and attach, so the removal applies to the previous
				// control and the addition to the new one; moving it would subscribe the wrong
				// control.
				_TabControl1 = value;
				// A null value leaves the form with no tab control and no subscriptions; assigning
				// the same control twice removes and re-adds each handler, so it is never
				// subscribed twice.
				if (_TabControl1 != null)
				{
					_TabControl1.DrawItem += DrawItem;
					_TabControl1.Click += Click;
				}
			}
		}
		internal virtual System.Windows.Forms.TabPage TabPage2
		{
			get { return _TabPage2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage2 = value; }
		}
		/// <summary>
		/// Same detach, store, attach order as the tab control, with only Click wired to
		/// btnPrev_Click.
		/// </summary>
		internal virtual System.Windows.Forms.Button btnPrev
		{
			get { return _btnPrev; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler Click = btnPrev_Click;
				if (_btnPrev != null)
				{
					_btnPrev.Click -= Click;
				}

				_btnPrev = value;
				if (_btnPrev != null)
				{
					_btnPrev.Click += Click;
				}
			}
		}
		/// <summary>
		/// Mirrors btnPrev but wires Click to btnNext_Click; the two buttons keep separate
		/// handlers.
		/// </summary>
		internal virtual System.Windows.Forms.Button btnNext
		{
			get { return _btnNext; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler Click = btnNext_Click;
				if (_btnNext != null)
				{
					_btnNext.Click -= Click;
				}

				_btnNext = value;
				if (_btnNext != null)
				{
					_btnNext.Click += Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Panel Panel1
		{
			get { return _Panel1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Panel1 = value; }
		}
		/// <summary>
		/// TabPage3 through TabPage14, like TabPage2, only store the value; clicks and drawing for
		/// the pages go through the handlers on TabControl1.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get { return _TabPage3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage3 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage4
		{
			get { return _TabPage4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage4 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage5
		{
			get { return _TabPage5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage5 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get { return _TabPage6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage6 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get { return _TabPage7; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage7 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage8
		{
			get { return _TabPage8; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage8 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage9
		{
			get { return _TabPage9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage9 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage10
		{
			get { return _TabPage10; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage10 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage11
		{
			get { return _TabPage11; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage11 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage12
		{
			get { return _TabPage12; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage12 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage13
		{
			get { return _TabPage13; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage13 = value; }
		}
		internal virtual System.Windows.Forms.TabPage TabPage14
		{
			get { return _TabPage14; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage14 = value; }
		}
		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get { return _ToolTip1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Only the Draw event is rewired on the tool tip; any other tool tip event would
				// need its own detach and attach here.
				DrawToolTipEventHandler Draw = ToolTip1_Draw;
				if (_ToolTip1 != null)
				{
					_ToolTip1.Draw -= Draw;
				}

				_ToolTip1 = value;
				if (_ToolTip1 != null)
				{
					_ToolTip1.Draw += Draw;
				}
			}
		}
		/// <summary>
		/// The labels from Label35 to Label61 are plain stores with no events, so any of them can
		/// be reassigned or set to null without touching handlers.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label50
		{
			get { return _Label50; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label50 = value; }
		}
		internal virtual System.Windows.Forms.Label Label49
		{
			get { return _Label49; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label49 = value; }
		}
		internal virtual System.Windows.Forms.Label Label48
		{
			get { return _Label48; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label48 = value; }
		}
		internal virtual System.Windows.Forms.Label Label47
		{
			get { return _Label47; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label47 = value; }
		}
		internal virtual System.Windows.Forms.Label Label46
		{
			get { return _Label46; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label46 = value; }
		}
		internal virtual System.Windows.Forms.Label Label45
		{
			get { return _Label45; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label45 = value; }
		}
		internal virtual System.Windows.Forms.Label Label44
		{
			get { return _Label44; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label44 = value; }
		}
		internal virtual System.Windows.Forms.Label Label43
		{
			get { return _Label43; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label43 = value; }
		}
		internal virtual System.Windows.Forms.Label Label42
		{
			get { return _Label42; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label42 = value; }
		}
		internal virtual System.Windows.Forms.Label Label41
		{
			get { return _Label41; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label41 = value; }
		}
		internal virtual System.Windows.Forms.Label Label40
		{
			get { return _Label40; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label40 = value; }
		}
		internal virtual System.Windows.Forms.Label Label39
		{
			get { return _Label39; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label39 = value; }
		}
		internal virtual System.Windows.Forms.Label Label38
		{
			get { return _Label38; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label38 = value; }
		}
		internal virtual System.Windows.Forms.Label Label37
		{
			get { return _Label37; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label37 = value; }
		}
		internal virtual System.Windows.Forms.Label Label36
		{
			get { return _Label36; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label36 = value; }
		}
		internal virtual System.Windows.Forms.Label Label35
		{
			get { return _Label35; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label35 = value; }
		}
		internal virtual System.Windows.Forms.Label Label60
		{
			get { return _Label60; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label60 = value; }
		}
		internal virtual System.Windows.Forms.Label Label59
		{
			get { return _Label59; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label59 = value; }
		}
		internal virtual System.Windows.Forms.Label Label58
		{
			get { return _Label58; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label58 = value; }
		}
		internal virtual System.Windows.Forms.Label Label57
		{
			get { return _Label57; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label57 = value; }
		}
		internal virtual System.Windows.Forms.Label Label56
		{
			get { return _Label56; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label56 = value; }
		}
		internal virtual System.Windows.Forms.Label Label55
		{
			get { return _Label55; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label55 = value; }
		}
		internal virtual System.Windows.Forms.Label Label54
		{
			get { return _Label54; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label54 = value; }
		}
		internal virtual System.Windows.Forms.Label Label52
		{
			get { return _Label52; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label52 = value; }
		}
		internal virtual System.Windows.Forms.Label Label51
		{
			get { return _Label51; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label51 = value; }
		}
		internal virtual System.Windows.Forms.Label Label61
		{
			get { return _Label61; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label61 = value; }
		}
		/// <summary>
		/// The only text box here whose TextChanged goes to a handler named after itself alone,
		/// txtCGIncome_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtCGIncome
		{
			get { return _txtCGIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtCGIncome_TextChanged;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged -= TextChanged;
				}

				_txtCGIncome = value;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Shares txtTotalSTCG_TextChanged with txtTotalSTCG, so a change in either box runs the
		/// same method; that method cannot tell which box changed unless it checks its sender
		/// argument.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtLTCG
		{
			get { return _txtLTCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtTotalSTCG_TextChanged;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged -= TextChanged;
				}

				_txtLTCG = value;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// txtLTCG20Per and txtLTCG10Per both go to txtLTCGwithIndex_TextChanged, so editing either
		/// one runs that same handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtLTCG20Per
		{
			get { return _txtLTCG20Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtLTCGwithIndex_TextChanged;
				if (_txtLTCG20Per != null)
				{
					_txtLTCG20Per.TextChanged -= TextChanged;
				}

				_txtLTCG20Per = value;
				if (_txtLTCG20Per != null)
				{
					_txtLTCG20Per.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Same handler as txtLTCG20Per; detaching here removes only this box's subscription and
		/// leaves the other box wired.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtLTCG10Per
		{
			get { return _txtLTCG10Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtLTCGwithIndex_TextChanged;
				if (_txtLTCG10Per != null)
				{
					_txtLTCG10Per.TextChanged -= TextChanged;
				}

				_txtLTCG10Per = value;
				if (_txtLTCG10Per != null)
				{
					_txtLTCG10Per.TextChanged += TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTotalSTCG
		{
			get { return _txtTotalSTCG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtTotalSTCG_TextChanged;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged -= TextChanged;
				}

				_txtTotalSTCG = value;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Shares txtSTCG15Per_TextChanged with txtSTCG15Per, so the 30 and 15 boxes feed one
		/// handler.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSTCG30Per
		{
			get { return _txtSTCG30Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSTCG15Per_TextChanged;
				if (_txtSTCG30Per != null)
				{
					_txtSTCG30Per.TextChanged -= TextChanged;
				}

				_txtSTCG30Per = value;
				if (_txtSTCG30Per != null)
				{
					_txtSTCG30Per.TextChanged += TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSTCG15Per
		{
			get { return _txtSTCG15Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSTCG15Per_TextChanged;
				if (_txtSTCG15Per != null)
				{
					_txtSTCG15Per.TextChanged -= TextChanged;
				}

				_txtSTCG15Per = value;
				if (_txtSTCG15Per != null)
				{
					_txtSTCG15Per.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Wired to txtSalIncome_TextChanged, the same method as txtSalIncome, so a change in
		/// either box runs it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHPIncome
		{
			get { return _txtHPIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSalIncome_TextChanged;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged -= TextChanged;
				}

				_txtHPIncome = value;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged += TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSalIncome
		{
			get { return _txtSalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSalIncome_TextChanged;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged -= TextChanged;
				}

				_txtSalIncome = value;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Carries two TextChanged handlers: txtSplIncome_TextChanged and
		/// txtBalanceTotalIncome_TextChanged.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
		{
			get { return _txtBalanceTotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSplIncome_TextChanged;
				// The local shares the backing field's name minus nothing but case and prefix
				// context, yet holds a delegate, not the control; the field accesses below still
				// refer to the class field because the local is named differently from
				// _txtBalanceTotalIncome.
				EventHandler _txtBalanceTotalIncome_TextChanged = this.txtBalanceTotalIncome_TextChanged;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged -= TextChanged;
					_txtBalanceTotalIncome.TextChanged -= _txtBalanceTotalIncome_TextChanged;
				}

				_txtBalanceTotalIncome = value;
				if (_txtBalanceTotalIncome != null)
				{
					// Handlers run in the order they were added, so on each text change
					// txtSplIncome_TextChanged runs before txtBalanceTotalIncome_TextChanged;
					// swapping these two lines swaps that order.
					_txtBalanceTotalIncome.TextChanged += TextChanged;
					_txtBalanceTotalIncome.TextChanged += _txtBalanceTotalIncome_TextChanged;
				}
			}
		}
		/// <summary>
		/// Wired to txtGrossTotalIncome_TextChanged, the same method txtGrossTotalIncome and
		/// txtSplIncome use.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get { return _txtDeductionChapVIA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtGrossTotalIncome_TextChanged;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged -= TextChanged;
				}

				_txtDeductionChapVIA = value;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Also carries two handlers, txtSplIncome_TextChanged first and
		/// txtGrossTotalIncome_TextChanged second, so one edit here runs both in that order.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtSplIncome
		{
			get { return _txtSplIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtSplIncome_TextChanged;
				// The local is named after this box but points at txtGrossTotalIncome_TextChanged;
				// the name does not match the method it holds.
				EventHandler _txtSplIncome_TextChanged = this.txtGrossTotalIncome_TextChanged;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged -= TextChanged;
					_txtSplIncome.TextChanged -= _txtSplIncome_TextChanged;
				}

				_txtSplIncome = value;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged += TextChanged;
					_txtSplIncome.TextChanged += _txtSplIncome_TextChanged;
				}
			}
		}
		/// <summary>
		/// Subscribed to its own txtGrossTotalIncome_TextChanged, which txtSplIncome and
		/// txtDeductionChapVIA also reach.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get { return _txtGrossTotalIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtGrossTotalIncome_TextChanged;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= TextChanged;
				}

				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Goes to txtBalanceAftSetOff_TextChanged, shared with txtBalanceAftSetOff.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
		{
			get { return _txtBfLossesSetOff; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtBalanceAftSetOff_TextChanged;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged -= TextChanged;
				}

				_txtBfLossesSetOff = value;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged += TextChanged;
				}
			}
		}
		/// <summary>
		/// Last of the wired boxes; like the rest, setting it to null detaches its handler and
		/// leaves the form holding no reference to it.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
		{
			get { return _txtBalanceAftSetOff; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler TextChanged = txtBalanceAftSetOff_TextChanged;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged -= TextChanged;
				}

				_txtBalanceAftSetOff = value;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged += TextChanged;
				}
			}
		}
	}
}
