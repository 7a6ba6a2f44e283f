/*
 * Exposes the form's spreadsheet grids, their sheet views, text boxes, labels, a group box, a tab
 * page and a button as properties over private backing fields, so that a control's event handlers
 * move with it each time a control is assigned. For a control that has handlers, the setter first
 * removes the form's handlers from the control it currently holds, then stores the new value, then
 * adds the same handlers to the new control. A replaced control therefore stops calling into the
 * form, and its replacement starts. Null is accepted on either side: a null old value skips
 * removal, and a null new value skips attaching. Every setter carries the Synchronized attribute,
 * so each assignment holds the lock on the form instance while the getters read the field without
 * it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using System.Linq.Expressions;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.OleDb;

namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Grid whose setter rewires six handlers (Advance, MouseDown, Change, EditChange, Enter
		/// and Leave), each bound to the matching spr80RA_ method on this form.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread spr80RA
		{
			get { return _spr80RA; }
			// Synchronized locks this form instance for the whole setter, so two assignments
			// cannot interleave their detach, store and attach steps. The getter has no such
			// attribute and can read the field while a set is under way.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Even-numbered delegates remove handlers from the old control and odd-numbered
				// ones add them to the new one. A freshly created delegate is enough for removal
				// because delegate equality compares target and method, not the delegate instance.
				AdvanceEventHandler temp0, temp1;
				MouseEventHandler temp2, temp3;
				ChangeEventHandler temp4, temp5;
				EditorNotifyEventHandler temp6, temp7;
				EventHandler temp8, temp9, temp10, temp11;
				// Skipped on the first assignment, while the field is still null, because there is
				// nothing to unhook.
				if (_spr80RA != null)
				{
					temp0 = new AdvanceEventHandler(spr80RA_Advance);
					// Removing a handler that is not subscribed leaves the invocation list
					// unchanged, so this step does no harm if the old grid was never wired.
					_spr80RA.Advance -=temp0;
					temp2 = new MouseEventHandler(spr80RA_MouseDown);
					_spr80RA.MouseDown -=temp2;
					temp4 = new ChangeEventHandler(spr80RA_Change);
					_spr80RA.Change -=temp4;
					temp6 = new EditorNotifyEventHandler(spr80RA_EditChange);
					_spr80RA.EditChange -=temp6;
					temp8 = new EventHandler(spr80RA_Enter);
					_spr80RA.Enter -=temp8;
					temp10 = new EventHandler(spr80RA_Leave);
					_spr80RA.Leave -=temp10;
				}
				// The field is swapped between the two blocks. Moving this line above the detach
				// block or below the attach block would unhook or hook the wrong control.
				_spr80RA = value;
				// Assigning null leaves the form holding no grid, with nothing attached.
				// Reassigning the same grid removes and then re-adds each handler, so it ends with
				// exactly one subscription per event rather than two.
				if (_spr80RA != null)
				{
					temp1 = new AdvanceEventHandler(spr80RA_Advance);
					_spr80RA.Advance +=temp1;
					temp3 = new MouseEventHandler(spr80RA_MouseDown);
					_spr80RA.MouseDown +=temp3;
					temp5 = new ChangeEventHandler(spr80RA_Change);
					_spr80RA.Change +=temp5;
					temp7 = new EditorNotifyEventHandler(spr80RA_EditChange);
					_spr80RA.EditChange +=temp7;
					temp9 = new EventHandler(spr80RA_Enter);
					_spr80RA.Enter +=temp9;
					temp11 = new EventHandler(spr80RA_Leave);
					_spr80RA.Leave +=temp11;
				}
			}
		}
		/// <summary>
		/// Sheet view of the spr80RA grid, stored with no wiring: none of the sheet's own events
		/// are subscribed here.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
		{
			get { return _spr80RA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80RA_Sheet1 = value;
			}
		}
		/// <summary>
		/// Plain text box property: assignment only replaces the field, so nothing in this code
		/// reacts to edits in the box.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txt80RAOthMode
		{
			get { return _txt80RAOthMode; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAOthMode = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80RACash
		{
			get { return _txt80RACash; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RACash = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80RAEligibleDon
		{
			get { return _txt80RAEligibleDon; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80RAEligibleDon = value;
			}
		}
        /// <summary>
        /// Same plain pass-through as the neighbouring text boxes, with no TextChanged handler
        /// attached.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt8RADonation
        {
            get { return _txt8RADonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt8RADonation = value;
            }
        }
		/// <summary>
		/// Label holders like this one carry display controls only and subscribe to no events.
		/// </summary>
		internal virtual System.Windows.Forms.Label Label235
		{
			get { return _Label235; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}
		/// <summary>
		/// Text box whose TextChanged goes to txtOtherExemptIncome_TextChanged, a handler it shares
		/// with txtExemptPass. An edit in either box runs that same method, which can tell them
		/// apart only through its sender argument.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtExemptDTAA
		{
			get { return _txtExemptDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler temp0, temp1;
				// When this box is replaced, the shared handler is removed from the old box only.
				// The subscription on txtExemptPass stays, because each control keeps its own
				// invocation list.
				if (_txtExemptDTAA != null)
				{
					temp0 = new EventHandler(txtOtherExemptIncome_TextChanged);
					_txtExemptDTAA.TextChanged -=temp0;
				}
				_txtExemptDTAA = value;
				if (_txtExemptDTAA != null)
				{
					temp1 = new EventHandler(txtOtherExemptIncome_TextChanged);
					_txtExemptDTAA.TextChanged +=temp1;
				}
			}
		}
		/// <summary>
		/// Grid wired to six handlers. Unlike spr80RA, it listens to ComboCloseUp rather than
		/// EditChange, so selections made in its combo cells reach sprEmtDTAA_ComboCloseUp.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get { return _sprEmtDTAA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler temp0, temp1;
				EditorNotifyEventHandler temp2, temp3;
				AdvanceEventHandler temp4, temp5;
				EventHandler temp6, temp7, temp8, temp9;
				MouseEventHandler temp10, temp11;
				// The detach list must name the same methods as the attach list below. A method
				// added to only one block either leaves a stale subscription on a replaced grid or
				// gives the new grid no subscription at all.
				if (_sprEmtDTAA != null)
				{
					temp0 = new ChangeEventHandler(sprEmtDTAA_Change);
					_sprEmtDTAA.Change -=temp0;
					temp2 = new EditorNotifyEventHandler(sprEmtDTAA_ComboCloseUp);
					_sprEmtDTAA.ComboCloseUp -=temp2;
					temp4 = new AdvanceEventHandler(sprEmtDTAA_Advance);
					_sprEmtDTAA.Advance -=temp4;
					temp6 = new EventHandler(sprEmtDTAA_Enter);
					_sprEmtDTAA.Enter -=temp6;
					temp8 = new EventHandler(sprEmtDTAA_Leave);
					_sprEmtDTAA.Leave -=temp8;
					temp10 = new MouseEventHandler(sprEmtDTAA_MouseDown);
					_sprEmtDTAA.MouseDown -=temp10;
				}
				_sprEmtDTAA = value;
				if (_sprEmtDTAA != null)
				{
					temp1 = new ChangeEventHandler(sprEmtDTAA_Change);
					_sprEmtDTAA.Change +=temp1;
					temp3 = new EditorNotifyEventHandler(sprEmtDTAA_ComboCloseUp);
					_sprEmtDTAA.ComboCloseUp +=temp3;
					temp5 = new AdvanceEventHandler(sprEmtDTAA_Advance);
					_sprEmtDTAA.Advance +=temp5;
					temp7 = new EventHandler(sprEmtDTAA_Enter);
					_sprEmtDTAA.Enter +=temp7;
					temp9 = new EventHandler(sprEmtDTAA_Leave);
					_sprEmtDTAA.Leave +=temp9;
					temp11 = new MouseEventHandler(sprEmtDTAA_MouseDown);
					_sprEmtDTAA.MouseDown +=temp11;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprEmtDTAA, held without any event wiring.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get { return _sprEmtDTAA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label236
		{
			get { return _Label236; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}
		/// <summary>
		/// Grid with four handlers (Advance, Enter, Leave and MouseDown) and no Change handler, so
		/// this wiring reports no cell edits from it.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get { return _sprEIagri; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler temp0, temp1;
				EventHandler temp2, temp3, temp4, temp5;
				MouseEventHandler temp6, temp7;
				// Same null-guarded detach, store and attach sequence as the other grids, limited
				// to its four events.
				if (_sprEIagri != null)
				{
					temp0 = new AdvanceEventHandler(sprEIagri_Advance);
					_sprEIagri.Advance -=temp0;
					temp2 = new EventHandler(sprEIagri_Enter);
					_sprEIagri.Enter -=temp2;
					temp4 = new EventHandler(sprEIagri_Leave);
					_sprEIagri.Leave -=temp4;
					temp6 = new MouseEventHandler(sprEIagri_MouseDown);
					_sprEIagri.MouseDown -=temp6;
				}
				_sprEIagri = value;
				if (_sprEIagri != null)
				{
					temp1 = new AdvanceEventHandler(sprEIagri_Advance);
					_sprEIagri.Advance +=temp1;
					temp3 = new EventHandler(sprEIagri_Enter);
					_sprEIagri.Enter +=temp3;
					temp5 = new EventHandler(sprEIagri_Leave);
					_sprEIagri.Leave +=temp5;
					temp7 = new MouseEventHandler(sprEIagri_MouseDown);
					_sprEIagri.MouseDown +=temp7;
				}
			}
		}
		/// <summary>
		/// Sheet view for sprEIagri, stored as-is.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get { return _sprEIagri_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label188
		{
			get { return _Label188; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label188 = value;
			}
		}
		/// <summary>
		/// Second text box that feeds txtOtherExemptIncome_TextChanged, wired the same way as
		/// txtExemptDTAA.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtExemptPass
		{
			get { return _txtExemptPass; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler temp0, temp1;
				// The guard avoids dereferencing a null field on the first assignment. Only this
				// box's subscription to the shared handler is dropped.
				if (_txtExemptPass != null)
				{
					temp0 = new EventHandler(txtOtherExemptIncome_TextChanged);
					_txtExemptPass.TextChanged -=temp0;
				}
				_txtExemptPass = value;
				if (_txtExemptPass != null)
				{
					temp1 = new EventHandler(txtOtherExemptIncome_TextChanged);
					_txtExemptPass.TextChanged +=temp1;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label296
		{
			get { return _Label296; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label296 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label349
		{
			get { return _Label349; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label349 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label306
		{
			get { return _Label306; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label306 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label297
		{
			get { return _Label297; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label297 = value;
			}
		}
		/// <summary>
		/// The three sprSchITR2FA grids are wired identically. Each subscribes its own
		/// ComboCloseUp, MouseDown, Enter and Leave handlers, and none subscribes Change or
		/// Advance.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
		{
			get { return _sprSchITR2FA4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler temp0, temp1;
				MouseEventHandler temp2, temp3;
				EventHandler temp4, temp5, temp6, temp7;
				if (_sprSchITR2FA4 != null)
				{
					temp0 = new EditorNotifyEventHandler(sprSchITR2FA4_ComboCloseUp);
					_sprSchITR2FA4.ComboCloseUp -=temp0;
					temp2 = new MouseEventHandler(sprSchITR2FA4_MouseDown);
					_sprSchITR2FA4.MouseDown -=temp2;
					temp4 = new EventHandler(sprSchITR2FA4_Enter);
					_sprSchITR2FA4.Enter -=temp4;
					temp6 = new EventHandler(sprSchITR2FA4_Leave);
					_sprSchITR2FA4.Leave -=temp6;
				}
				_sprSchITR2FA4 = value;
				if (_sprSchITR2FA4 != null)
				{
					temp1 = new EditorNotifyEventHandler(sprSchITR2FA4_ComboCloseUp);
					_sprSchITR2FA4.ComboCloseUp +=temp1;
					temp3 = new MouseEventHandler(sprSchITR2FA4_MouseDown);
					_sprSchITR2FA4.MouseDown +=temp3;
					temp5 = new EventHandler(sprSchITR2FA4_Enter);
					_sprSchITR2FA4.Enter +=temp5;
					temp7 = new EventHandler(sprSchITR2FA4_Leave);
					_sprSchITR2FA4.Leave +=temp7;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
		{
			get { return _sprSchITR2FA4_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA4_Sheet1 = value;
			}
		}
		/// <summary>
		/// Same four-event wiring as sprSchITR2FA4, bound to the sprSchITR2FA3_ handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
		{
			get { return _sprSchITR2FA3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler temp0, temp1;
				MouseEventHandler temp2, temp3;
				EventHandler temp4, temp5, temp6, temp7;
				if (_sprSchITR2FA3 != null)
				{
					temp0 = new EditorNotifyEventHandler(sprSchITR2FA3_ComboCloseUp);
					_sprSchITR2FA3.ComboCloseUp -=temp0;
					temp2 = new MouseEventHandler(sprSchITR2FA3_MouseDown);
					_sprSchITR2FA3.MouseDown -=temp2;
					temp4 = new EventHandler(sprSchITR2FA3_Enter);
					_sprSchITR2FA3.Enter -=temp4;
					temp6 = new EventHandler(sprSchITR2FA3_Leave);
					_sprSchITR2FA3.Leave -=temp6;
				}
				_sprSchITR2FA3 = value;
				if (_sprSchITR2FA3 != null)
				{
					temp1 = new EditorNotifyEventHandler(sprSchITR2FA3_ComboCloseUp);
					_sprSchITR2FA3.ComboCloseUp +=temp1;
					temp3 = new MouseEventHandler(sprSchITR2FA3_MouseDown);
					_sprSchITR2FA3.MouseDown +=temp3;
					temp5 = new EventHandler(sprSchITR2FA3_Enter);
					_sprSchITR2FA3.Enter +=temp5;
					temp7 = new EventHandler(sprSchITR2FA3_Leave);
					_sprSchITR2FA3.Leave +=temp7;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
		{
			get { return _sprSchITR2FA3_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA3_Sheet1 = value;
			}
		}
		/// <summary>
		/// Same four-event wiring again, bound to the sprSchITR2FA2_ handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
		{
			get { return _sprSchITR2FA2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler temp0, temp1;
				MouseEventHandler temp2, temp3;
				EventHandler temp4, temp5, temp6, temp7;
				if (_sprSchITR2FA2 != null)
				{
					temp0 = new EditorNotifyEventHandler(sprSchITR2FA2_ComboCloseUp);
					_sprSchITR2FA2.ComboCloseUp -=temp0;
					temp2 = new MouseEventHandler(sprSchITR2FA2_MouseDown);
					_sprSchITR2FA2.MouseDown -=temp2;
					temp4 = new EventHandler(sprSchITR2FA2_Enter);
					_sprSchITR2FA2.Enter -=temp4;
					temp6 = new EventHandler(sprSchITR2FA2_Leave);
					_sprSchITR2FA2.Leave -=temp6;
				}
				_sprSchITR2FA2 = value;
				if (_sprSchITR2FA2 != null)
				{
					temp1 = new EditorNotifyEventHandler(sprSchITR2FA2_ComboCloseUp);
					_sprSchITR2FA2.ComboCloseUp +=temp1;
					temp3 = new MouseEventHandler(sprSchITR2FA2_MouseDown);
					_sprSchITR2FA2.MouseDown +=temp3;
					temp5 = new EventHandler(sprSchITR2FA2_Enter);
					_sprSchITR2FA2.Enter +=temp5;
					temp7 = new EventHandler(sprSchITR2FA2_Leave);
					_sprSchITR2FA2.Leave +=temp7;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
		{
			get { return _sprSchITR2FA2_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA2_Sheet1 = value;
			}
		}
		/// <summary>
		/// Tab page stored with no event wiring.
		/// </summary>
		internal virtual System.Windows.Forms.TabPage TabPage29
		{
			get { return _TabPage29; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage29 = value;
			}
		}
		/// <summary>
		/// Only Change is wired, and it goes to sprManu_Ac_Ind_Change, whose name does not follow
		/// the grid's own name. Searching for sprManuAc_ handlers will not find it.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
		{
			get { return _sprManuAc; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler temp0, temp1;
				if (_sprManuAc != null)
				{
					temp0 = new ChangeEventHandler(sprManu_Ac_Ind_Change);
					_sprManuAc.Change -=temp0;
				}
				_sprManuAc = value;
				if (_sprManuAc != null)
				{
					temp1 = new ChangeEventHandler(sprManu_Ac_Ind_Change);
					_sprManuAc.Change +=temp1;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
		{
			get { return _sprManuAc_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprManuAc_Sheet1 = value;
			}
		}
		/// <summary>
		/// Listens to Change and ButtonClicked, so both typed edits and clicks on button cells in
		/// the grid reach the form.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprTrading
		{
			get { return _sprTrading; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler temp0, temp1;
				EditorNotifyEventHandler temp2, temp3;
				if (_sprTrading != null)
				{
					temp0 = new ChangeEventHandler(sprTrading_Change);
					_sprTrading.Change -=temp0;
					temp2 = new EditorNotifyEventHandler(sprTrading_ButtonClicked);
					_sprTrading.ButtonClicked -=temp2;
				}
				_sprTrading = value;
				if (_sprTrading != null)
				{
					temp1 = new ChangeEventHandler(sprTrading_Change);
					_sprTrading.Change +=temp1;
					temp3 = new EditorNotifyEventHandler(sprTrading_ButtonClicked);
					_sprTrading.ButtonClicked +=temp3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
		{
			get { return _sprTrading_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTrading_Sheet1 = value;
			}
		}
		/// <summary>
		/// sprSTCGLand and sprLTCGLand subscribe the same three events (ButtonClicked, Change and
		/// Advance), each bound to a handler named after its own grid.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get { return _sprSTCGLand; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler temp0, temp1;
				ChangeEventHandler temp2, temp3;
				AdvanceEventHandler temp4, temp5;
				if (_sprSTCGLand != null)
				{
					temp0 = new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
					_sprSTCGLand.ButtonClicked -=temp0;
					temp2 = new ChangeEventHandler(sprSTCGLand_Change);
					_sprSTCGLand.Change -=temp2;
					temp4 = new AdvanceEventHandler(sprSTCGLand_Advance);
					_sprSTCGLand.Advance -=temp4;
				}
				// Store happens between detach and attach, as in every wired setter here.
				// Replacing the grid carries all three subscriptions across.
				_sprSTCGLand = value;
				if (_sprSTCGLand != null)
				{
					temp1 = new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
					_sprSTCGLand.ButtonClicked +=temp1;
					temp3 = new ChangeEventHandler(sprSTCGLand_Change);
					_sprSTCGLand.Change +=temp3;
					temp5 = new AdvanceEventHandler(sprSTCGLand_Advance);
					_sprSTCGLand.Advance +=temp5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get { return _sprSTCGLand_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}
		/// <summary>
		/// Mirrors sprSTCGLand, with the sprLTCGLand_ handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get { return _sprLTCGLand; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler temp0, temp1;
				ChangeEventHandler temp2, temp3;
				AdvanceEventHandler temp4, temp5;
				if (_sprLTCGLand != null)
				{
					temp0 = new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
					_sprLTCGLand.ButtonClicked -=temp0;
					temp2 = new ChangeEventHandler(sprLTCGLand_Change);
					_sprLTCGLand.Change -=temp2;
					temp4 = new AdvanceEventHandler(sprLTCGLand_Advance);
					_sprLTCGLand.Advance -=temp4;
				}
				_sprLTCGLand = value;
				if (_sprLTCGLand != null)
				{
					temp1 = new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
					_sprLTCGLand.ButtonClicked +=temp1;
					temp3 = new ChangeEventHandler(sprLTCGLand_Change);
					_sprLTCGLand.Change +=temp3;
					temp5 = new AdvanceEventHandler(sprLTCGLand_Advance);
					_sprLTCGLand.Advance +=temp5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get { return _sprLTCGLand_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}
		/// <summary>
		/// Group box container, stored without wiring.
		/// </summary>
		internal virtual System.Windows.Forms.GroupBox grbITRDetails
		{
			get { return _grbITRDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbITRDetails = value;
			}
		}
		/// <summary>
		/// Grid with MouseDown, Advance and Change handlers. Unlike spr80RA, it has no Enter or
		/// Leave handlers.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
		{
			get { return _sprITRDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler temp0, temp1;
				AdvanceEventHandler temp2, temp3;
				ChangeEventHandler temp4, temp5;
				if (_sprITRDetails != null)
				{
					temp0 = new MouseEventHandler(sprITRDetails_MouseDown);
					_sprITRDetails.MouseDown -=temp0;
					temp2 = new AdvanceEventHandler(sprITRDetails_Advance);
					_sprITRDetails.Advance -=temp2;
					temp4 = new ChangeEventHandler(sprITRDetails_Change);
					_sprITRDetails.Change -=temp4;
				}
				_sprITRDetails = value;
				if (_sprITRDetails != null)
				{
					temp1 = new MouseEventHandler(sprITRDetails_MouseDown);
					_sprITRDetails.MouseDown +=temp1;
					temp3 = new AdvanceEventHandler(sprITRDetails_Advance);
					_sprITRDetails.Advance +=temp3;
					temp5 = new ChangeEventHandler(sprITRDetails_Change);
					_sprITRDetails.Change +=temp5;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
		{
			get { return _sprITRDetails_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITRDetails_Sheet1 = value;
			}
		}
		/// <summary>
		/// Button wired to both Click and MouseUp. A left mouse press raises both, so both handlers
		/// run, while activation from the keyboard raises Click without MouseUp.
		/// </summary>
		internal virtual System.Windows.Forms.Button btnITRDetails
		{
			get { return _btnITRDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler temp0, temp1;
				MouseEventHandler temp2, temp3;
				if (_btnITRDetails != null)
				{
					temp0 = new EventHandler(btnITRDetails_Click);
					_btnITRDetails.Click -=temp0;
					temp2 = new MouseEventHandler(btnITRDetails_MouseUp);
					_btnITRDetails.MouseUp -=temp2;
				}
				_btnITRDetails = value;
				if (_btnITRDetails != null)
				{
					temp1 = new EventHandler(btnITRDetails_Click);
					_btnITRDetails.Click +=temp1;
					temp3 = new MouseEventHandler(btnITRDetails_MouseUp);
					_btnITRDetails.MouseUp +=temp3;
				}
			}
		}
		/// <summary>
		/// Text box stored as a plain field, with no handlers attached by this property.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtITRDetails
		{
			get { return _txtITRDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRDetails = value;
			}
		}
		/// <summary>
		/// Plain pass-through: its edits raise nothing on the form through this code.
		/// </summary>
		internal virtual System.Windows.Forms.TextBox txtHPArrears
		{
			get { return _txtHPArrears; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtHPArrears = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label328
		{
			get { return _Label328; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label328 = value;
			}
		}
		/// <summary>
		/// Grid held with no event handlers, unlike the other grids here, so replacing it needs no
		/// detach or attach step.
		/// </summary>
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
		{
			get { return _sprOSAccruDtls; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSAccruDtls = value;
			}
		}
		/// <summary>
		/// Sheet view for sprOSAccruDtls, stored as-is.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
		{
			get { return _sprOSAccruDtls_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
	}
}
