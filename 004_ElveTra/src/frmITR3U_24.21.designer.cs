using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprDeduction;

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction {
			get { return _sprDeduction; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler value1 = this.sprDeduction_Advance;
				ChangeEventHandler value2 = this.sprDeduction_Change;
				EditorNotifyEventHandler value3 = this.sprDeduction_ComboCloseUp;
				MouseEventHandler value4 = this.sprDeduction_MouseDown;
				System.EventHandler value5 = this.sprDeduction_Enter;
				System.EventHandler value6 = this.sprDeduction_Leave;
				FarPoint.Win.Spread.FpSpread tmp = _sprDeduction;
				if (tmp != null) {
					tmp.Advance -= value1;
					tmp.Change -= value2;
					tmp.ComboCloseUp -= value3;
					((Control)tmp).MouseDown -= value4;
					((Control)tmp).Enter -= value5;
					((Control)tmp).Leave -= value6;
				}
				_sprDeduction = value;
				tmp = _sprDeduction;
				if (tmp != null) {
					tmp.Advance += value1;
					tmp.Change += value2;
					tmp.ComboCloseUp += value3;
					((Control)tmp).MouseDown += value4;
					((Control)tmp).Enter += value5;
					((Control)tmp).Leave += value6;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1 {
			get { return _sprDeduction_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprDeduction_Sheet1 = value;
			}
		}
		private ToolTip _ToolTip2;

		internal virtual ToolTip ToolTip2 {
			get { return _ToolTip2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_ToolTip2 = value;
			}
		}
		private System.Windows.Forms.Label _Label511;

		internal virtual System.Windows.Forms.Label Label511 {
			get { return _Label511; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label511 = value;
			}
		}
		private CheckBox _chk44ABOther;

		internal virtual CheckBox chk44ABOther {
			get { return _chk44ABOther; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44ABOther = value;
			}
		}
		private CheckBox _chk44ABsales;

		internal virtual CheckBox chk44ABsales {
			get { return _chk44ABsales; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44ABsales = value;
			}
		}
		private System.Windows.Forms.Label _Label513;

		internal virtual System.Windows.Forms.Label Label513 {
			get { return _Label513; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label513 = value;
			}
		}
		private CheckBox _chk44BB;

		internal virtual CheckBox chk44BB {
			get { return _chk44BB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44BB = value;
			}
		}
		private CheckBox _chk44AE;

		internal virtual CheckBox chk44AE {
			get { return _chk44AE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44AE = value;
			}
		}
		private CheckBox _chk44ADA;

		internal virtual CheckBox chk44ADA {
			get { return _chk44ADA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44ADA = value;
			}
		}

		private CheckBox _chk44AD;
		internal virtual CheckBox chk44AD {
			get { return _chk44AD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_chk44AD = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprOSPTI;

		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI {
			get { return _sprOSPTI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler value1 = this.sprOSPTI_Advance;
				MouseEventHandler value2 = this.sprOSPTI_MouseDown;
				System.EventHandler value3 = this.sprOSPTI_Enter;
				System.EventHandler value4 = this.sprOSPTI_Leave;
				ChangeEventHandler value5 = this.sprOSPTI_Change;
				FarPoint.Win.Spread.FpSpread tmp = _sprOSPTI;
				if (tmp != null) {
					tmp.Advance -= value1;
					((Control)tmp).MouseDown -= value2;
					((Control)tmp).Enter -= value3;
					((Control)tmp).Leave -= value4;
					tmp.Change -= value5;
				}
				_sprOSPTI = value;
				tmp = _sprOSPTI;
				if (tmp != null) {
					tmp.Advance += value1;
					((Control)tmp).MouseDown += value2;
					((Control)tmp).Enter += value3;
					((Control)tmp).Leave += value4;
					tmp.Change += value5;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1 {
			get { return _sprOSPTI_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprOSPTI_Sheet1 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtWinningonlinegame;

		internal virtual System.Windows.Forms.TextBox txtWinningonlinegame {
			get { return _txtWinningonlinegame; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler value1 = this.txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtWinningonlinegame;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtWinningonlinegame = value;
				tmp = _txtWinningonlinegame;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.Label _Label482;

		internal virtual System.Windows.Forms.Label Label482 {
			get { return _Label482; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label482 = value;
			}
		}
		private System.Windows.Forms.TabPage _TabPage10;

		internal virtual System.Windows.Forms.TabPage TabPage10 {
			get { return _TabPage10; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TabPage10 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCTotal;

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal {
			get { return _txt80GGCTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGCTotal = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCCash;

		internal virtual System.Windows.Forms.TextBox txt80GGCCash {
			get { return _txt80GGCCash; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGCCash = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCOther;

		internal virtual System.Windows.Forms.TextBox txt80GGCOther {
			get { return _txt80GGCOther; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGCOther = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGCeligibleamt;

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt {
			get { return _txt80GGCeligibleamt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGCeligibleamt = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _spr80GGC;

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC {
			get { return _spr80GGC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				AdvanceEventHandler value1 = this.spr80GGC_Advance;
				MouseEventHandler value2 = this.spr80GGC_MouseDown;
				System.EventHandler value3 = this.spr80GGC_Leave;
				System.EventHandler value4 = this.spr80GGC_Enter;
				ChangeEventHandler value5 = this.spr80GGC_Change;
				FarPoint.Win.Spread.FpSpread tmp = _spr80GGC;
				if (tmp != null) {
					tmp.Advance -= value1;
					((Control)tmp).MouseDown -= value2;
					((Control)tmp).Leave -= value3;
					((Control)tmp).Enter -= value4;
					tmp.Change -= value5;
				}
				_spr80GGC = value;
				tmp = _spr80GGC;
				if (tmp != null) {
					tmp.Advance += value1;
					((Control)tmp).MouseDown += value2;
					((Control)tmp).Leave += value3;
					((Control)tmp).Enter += value4;
					tmp.Change += value5;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1 {
			get { return _spr80GGC_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_spr80GGC_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label478;

		internal virtual System.Windows.Forms.Label Label478 {
			get { return _Label478; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label478 = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGADonation;

		internal virtual System.Windows.Forms.TextBox txt80GGADonation {
			get { return _txt80GGADonation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGADonation = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGACash;

		internal virtual System.Windows.Forms.TextBox txt80GGACash {
			get { return _txt80GGACash; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGACash = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGAOthMode;

		internal virtual System.Windows.Forms.TextBox txt80GGAOthMode {
			get { return _txt80GGAOthMode; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGAOthMode = value;
			}
		}
		private System.Windows.Forms.TextBox _txt80GGAEligibleDon;

		internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon {
			get { return _txt80GGAEligibleDon; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txt80GGAEligibleDon = value;
			}
		}
		private System.Windows.Forms.Label _Label452;

		internal virtual System.Windows.Forms.Label Label452 {
			get { return _Label452; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label452 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _spr80GGA;

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGA {
			get { return _spr80GGA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				System.EventHandler value1 = this.spr80GGA_Enter;
				System.EventHandler value2 = this.spr80GGA_Leave;
				AdvanceEventHandler value3 = this.spr80GGA_Advance;
				ChangeEventHandler value4 = this.spr80GGA_Change;
				MouseEventHandler value5 = this.spr80GGA_MouseDown;
				FarPoint.Win.Spread.FpSpread tmp = _spr80GGA;
				if (tmp != null) {
					((Control)tmp).Enter -= value1;
					((Control)tmp).Leave -= value2;
					tmp.Advance -= value3;
					tmp.Change -= value4;
					((Control)tmp).MouseDown -= value5;
				}
				_spr80GGA = value;
				tmp = _spr80GGA;
				if (tmp != null) {
					((Control)tmp).Enter += value1;
					((Control)tmp).Leave += value2;
					tmp.Advance += value3;
					tmp.Change += value4;
					((Control)tmp).MouseDown += value5;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1 {
			get { return _spr80GGA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_spr80GGA_Sheet1 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalOthDonat80G;

		internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G {
			get { return _txtTotalOthDonat80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalOthDonat80G = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalCashDonat80G;

		internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G {
			get { return _txtTotalCashDonat80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalCashDonat80G = value;
			}
		}
		private TextBox _txtOthDonationD;

		internal virtual TextBox txtOthDonationD {
			get { return _txtOthDonationD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtOthDonationA_TextChanged;
				TextBox tmp = _txtOthDonationD;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtOthDonationD = value;
				tmp = _txtOthDonationD;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtCashDonationd;

		internal virtual TextBox txtCashDonationd {
			get { return _txtCashDonationd; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtCashDonationA_TextChanged;
				TextBox tmp = _txtCashDonationd;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtCashDonationd = value;
				tmp = _txtCashDonationd;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtOthDonationC;

		internal virtual TextBox txtOthDonationC {
			get { return _txtOthDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtOthDonationA_TextChanged;
				TextBox tmp = _txtOthDonationC;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtOthDonationC = value;
				tmp = _txtOthDonationC;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtCashDonationC;

		internal virtual TextBox txtCashDonationC {
			get { return _txtCashDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtCashDonationA_TextChanged;
				TextBox tmp = _txtCashDonationC;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtCashDonationC = value;
				tmp = _txtCashDonationC;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtCashDonationB;

		internal virtual TextBox txtCashDonationB {
			get { return _txtCashDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtCashDonationA_TextChanged;
				TextBox tmp = _txtCashDonationB;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtCashDonationB = value;
				tmp = _txtCashDonationB;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtOthDonationB;

		internal virtual TextBox txtOthDonationB {
			get { return _txtOthDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtOthDonationA_TextChanged;
				TextBox tmp = _txtOthDonationB;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtOthDonationB = value;
				tmp = _txtOthDonationB;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtOthDonationA;

		internal virtual TextBox txtOthDonationA {
			get { return _txtOthDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtOthDonationA_TextChanged;
				TextBox tmp = _txtOthDonationA;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtOthDonationA = value;
				tmp = _txtOthDonationA;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private TextBox _txtCashDonationA;

		internal virtual TextBox txtCashDonationA {
			get { return _txtCashDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtCashDonationA_TextChanged;
				TextBox tmp = _txtCashDonationA;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtCashDonationA = value;
				tmp = _txtCashDonationA;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtTotalElgDonation;

		internal virtual System.Windows.Forms.TextBox txtTotalElgDonation {
			get { return _txtTotalElgDonation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalElgDonation = value;
			}
		}
		private System.Windows.Forms.TextBox _txtELgAmtDonationD;

		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD {
			get { return _txtELgAmtDonationD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtELgAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtELgAmtDonationD;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtELgAmtDonationD = value;
				tmp = _txtELgAmtDonationD;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtELgAmtDonationA;

		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA {
			get { return _txtELgAmtDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtELgAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtELgAmtDonationA;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtELgAmtDonationA = value;
				tmp = _txtELgAmtDonationA;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtELgAmtDonationC;

		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC {
			get { return _txtELgAmtDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtELgAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtELgAmtDonationC;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtELgAmtDonationC = value;
				tmp = _txtELgAmtDonationC;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtTotalDonations;

		internal virtual System.Windows.Forms.TextBox txtTotalDonations {
			get { return _txtTotalDonations; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtTotalDonations = value;
			}
		}
		private System.Windows.Forms.TextBox _txtELgAmtDonationB;

		internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB {
			get { return _txtELgAmtDonationB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtELgAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtELgAmtDonationB;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtELgAmtDonationB = value;
				tmp = _txtELgAmtDonationB;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtAmtDonationD;

		internal virtual System.Windows.Forms.TextBox txtAmtDonationD {
			get { return _txtAmtDonationD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtAmtDonationD;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtAmtDonationD = value;
				tmp = _txtAmtDonationD;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtAmtDonationC;

		internal virtual System.Windows.Forms.TextBox txtAmtDonationC {
			get { return _txtAmtDonationC; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtAmtDonationC;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtAmtDonationC = value;
				tmp = _txtAmtDonationC;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtAmtDonationA;

		internal virtual System.Windows.Forms.TextBox txtAmtDonationA {
			get { return _txtAmtDonationA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler value1 = this.txtAmtDonationA_TextChanged;
				System.Windows.Forms.TextBox tmp = _txtAmtDonationA;
				if (tmp != null) {
					tmp.TextChanged -= value1;
				}
				_txtAmtDonationA = value;
				tmp = _txtAmtDonationA;
				if (tmp != null) {
					tmp.TextChanged += value1;
				}
			}
		}
	}

}
