using System;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Button btnSaveToComputation {
			get { return _btnSaveToComputation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_Click = btnSaveToComputation_Click;
				var control = _btnSaveToComputation;
				if (control != null) {
					control.Click -= value_Click;
				}
				_btnSaveToComputation = value;
				control = _btnSaveToComputation;
				if (control != null) {
					control.Click += value_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboSubResident {
			get { return _cboSubResident; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboSubResident = value; }
		}
		internal virtual System.Windows.Forms.Label Label351 {
			get { return _Label351; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label351 = value; }
		}
		internal virtual System.Windows.Forms.Label Label352 {
			get { return _Label352; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label352 = value; }
		}
		internal virtual System.Windows.Forms.Label Label354 {
			get { return _Label354; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label354 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNonResTIN {
			get { return _txtNonResTIN; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNonResTIN = value; }
		}
		internal virtual System.Windows.Forms.Label Label353 {
			get { return _Label353; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label353 = value; }
		}
		internal virtual System.Windows.Forms.GroupBox grbnonResident {
			get { return _grbnonResident; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _grbnonResident = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNonResPeriod {
			get { return _txtNonResPeriod; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNonResPeriod = value; }
		}
		internal virtual System.Windows.Forms.Label Label355 {
			get { return _Label355; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label355 = value; }
		}
		internal virtual System.Windows.Forms.Label Label356 {
			get { return _Label356; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label356 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtNonResTIN2 {
			get { return _txtNonResTIN2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNonResTIN2 = value; }
		}
		internal virtual System.Windows.Forms.Label Label357 {
			get { return _Label357; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label357 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprDirector {
			get { return _sprDirector; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler value_Advance = sprDirector_Advance;
				EventHandler value_Enter = sprDirector_Enter;
				EventHandler value_Leave = sprDirector_Leave;
				MouseEventHandler value_MouseDown = sprDirector_MouseDown;
				var control = _sprDirector;
				if (control != null) {
					control.Advance -= value_Advance;
					control.Enter -= value_Enter;
					control.Leave -= value_Leave;
					control.MouseDown -= value_MouseDown;
				}
				_sprDirector = value;
				control = _sprDirector;
				if (control != null) {
					control.Advance += value_Advance;
					control.Enter += value_Enter;
					control.Leave += value_Leave;
					control.MouseDown += value_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1 {
			get { return _sprDirector_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprDirector_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label358 {
			get { return _Label358; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label358 = value; }
		}
		internal virtual System.Windows.Forms.Label Label359 {
			get { return _Label359; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label359 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted {
			get { return _sprUnlisted; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_Enter = sprUnlisted_Enter;
				EventHandler value_Leave = sprUnlisted_Leave;
				AdvanceEventHandler value_Advance = sprUnlisted_Advance;
				MouseEventHandler value_MouseDown = sprUnlisted_MouseDown;
				var control = _sprUnlisted;
				if (control != null) {
					control.Enter -= value_Enter;
					control.Leave -= value_Leave;
					control.Advance -= value_Advance;
					control.MouseDown -= value_MouseDown;
				}
				_sprUnlisted = value;
				control = _sprUnlisted;
				if (control != null) {
					control.Enter += value_Enter;
					control.Leave += value_Leave;
					control.Advance += value_Advance;
					control.MouseDown += value_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1 {
			get { return _sprUnlisted_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprUnlisted_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label360 {
			get { return _Label360; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label360 = value; }
		}
		internal virtual System.Windows.Forms.Label Label361 {
			get { return _Label361; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label361 = value; }
		}
		internal virtual System.Windows.Forms.Label Label368 {
			get { return _Label368; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label368 = value; }
		}
		internal virtual System.Windows.Forms.Label Label367 {
			get { return _Label367; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label367 = value; }
		}
		internal virtual System.Windows.Forms.Label Label365 {
			get { return _Label365; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label365 = value; }
		}
		internal virtual System.Windows.Forms.Label Label364 {
			get { return _Label364; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label364 = value; }
		}
		internal virtual System.Windows.Forms.Label Label363 {
			get { return _Label363; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label363 = value; }
		}
		internal virtual System.Windows.Forms.Label Label362 {
			get { return _Label362; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label362 = value; }
		}
		internal virtual System.Windows.Forms.Label Label373 {
			get { return _Label373; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label373 = value; }
		}
		internal virtual System.Windows.Forms.Label Label372 {
			get { return _Label372; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label372 = value; }
		}
		internal virtual System.Windows.Forms.Label Label371 {
			get { return _Label371; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label371 = value; }
		}
		internal virtual System.Windows.Forms.Label Label370 {
			get { return _Label370; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label370 = value; }
		}
		internal virtual System.Windows.Forms.Label Label369 {
			get { return _Label369; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label369 = value; }
		}
		internal virtual System.Windows.Forms.Label Label366 {
			get { return _Label366; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label366 = value; }
		}
		internal virtual System.Windows.Forms.Label Label374 {
			get { return _Label374; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label374 = value; }
		}
		internal virtual System.Windows.Forms.Label Label375 {
			get { return _Label375; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label375 = value; }
		}
		internal virtual System.Windows.Forms.Label Label377 {
			get { return _Label377; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label377 = value; }
		}
		internal virtual System.Windows.Forms.Label Label376 {
			get { return _Label376; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label376 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtOSPFTax {
			get { return _txtOSPFTax; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtOSPFTax = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtOSPFIncome {
			get { return _txtOSPFIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtWinningFromLotteries_TextChanged;
				var control = _txtOSPFIncome;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOSPFIncome = value;
				control = _txtOSPFIncome;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSPFAY {
			get { return _txtOSPFAY; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtOSPFAY = value; }
		}
		internal virtual System.Windows.Forms.Label Label378 {
			get { return _Label378; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label378 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI {
			get { return _sprOSSI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				ChangeEventHandler value_Change = sprOSSI_Change;
				AdvanceEventHandler value_Advance = sprOSSI_Advance;
				EventHandler value_Enter = sprOSSI_Enter;
				EventHandler value_Leave = sprOSSI_Leave;
				MouseEventHandler value_MouseDown = sprOSSI_MouseDown;
				var control = _sprOSSI;
				if (control != null) {
					control.Change -= value_Change;
					control.Advance -= value_Advance;
					control.Enter -= value_Enter;
					control.Leave -= value_Leave;
					control.MouseDown -= value_MouseDown;
				}
				_sprOSSI = value;
				control = _sprOSSI;
				if (control != null) {
					control.Change += value_Change;
					control.Advance += value_Advance;
					control.Enter += value_Enter;
					control.Leave += value_Leave;
					control.MouseDown += value_MouseDown;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1 {
			get { return _sprOSSI_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOSSI_Sheet1 = value; }
		}
		internal virtual System.Windows.Forms.Label Label163 {
			get { return _Label163; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label163 = value; }
		}
		internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x {
			get { return _txtanyotherpropinadeqcons562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOSaggrtvaluewithoutcons562x_TextChanged;
				var control = _txtanyotherpropinadeqcons562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtanyotherpropinadeqcons562x = value;
				control = _txtanyotherpropinadeqcons562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x {
			get { return _txtanyotherpropwithoutcons562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOSaggrtvaluewithoutcons562x_TextChanged;
				var control = _txtanyotherpropwithoutcons562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtanyotherpropwithoutcons562x = value;
				control = _txtanyotherpropwithoutcons562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x {
			get { return _txtimmovpropinadeqcons562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOSaggrtvaluewithoutcons562x_TextChanged;
				var control = _txtimmovpropinadeqcons562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtimmovpropinadeqcons562x = value;
				control = _txtimmovpropinadeqcons562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x {
			get { return _txtimmovpropwithoutcons562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOSaggrtvaluewithoutcons562x_TextChanged;
				EventHandler value_TextChanged2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				var control = _txtimmovpropwithoutcons562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
					control.TextChanged -= value_TextChanged2;
				}
				_txtimmovpropwithoutcons562x = value;
				control = _txtimmovpropwithoutcons562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
					control.TextChanged += value_TextChanged2;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x {
			get { return _txtOSaggrtvaluewithoutcons562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOSaggrtvaluewithoutcons562x_TextChanged;
				var control = _txtOSaggrtvaluewithoutcons562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				control = _txtOSaggrtvaluewithoutcons562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTot562x {
			get { return _txtTot562x; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtDividendsIncome_TextChanged;
				var control = _txtTot562x;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtTot562x = value;
				control = _txtTot562x;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS68 {
			get { return _txtOS68; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOS68_TextChanged;
				EventHandler value_TextChanged2 = txtOS68_TextChanged;
				var control = _txtOS68;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
					control.TextChanged -= value_TextChanged2;
				}
				_txtOS68 = value;
				control = _txtOS68;
				if (control != null) {
					control.TextChanged += value_TextChanged;
					control.TextChanged += value_TextChanged2;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69 {
			get { return _txtOS69; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOS68_TextChanged;
				var control = _txtOS69;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOS69 = value;
				control = _txtOS69;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69A {
			get { return _txtOS69A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOS68_TextChanged;
				var control = _txtOS69A;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOS69A = value;
				control = _txtOS69A;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69B {
			get { return _txtOS69B; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOS68_TextChanged;
				var control = _txtOS69B;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOS69B = value;
				control = _txtOS69B;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69C {
			get { return _txtOS69C; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtOS68_TextChanged;
				var control = _txtOS69C;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOS69C = value;
				control = _txtOS69C;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSTot115BBE {
			get { return _txtOSTot115BBE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value_TextChanged = txtWinningFromLotteries_TextChanged;
				var control = _txtOSTot115BBE;
				if (control != null) {
					control.TextChanged -= value_TextChanged;
				}
				_txtOSTot115BBE = value;
				control = _txtOSTot115BBE;
				if (control != null) {
					control.TextChanged += value_TextChanged;
				}
			}
		}
	}
}
