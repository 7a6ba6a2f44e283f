using System.Diagnostics;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using FarPoint.Win;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		
		internal virtual System.Windows.Forms.Label Label99 {
			get {
				return _Label99;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label99 = value;
			}
		}
		
		internal virtual TextBox txtNetTaxLiability {
			get { return _txtNetTaxLiability; }
			set {
				if (_txtNetTaxLiability != null) {
					_txtNetTaxLiability.TextChanged -= txtNetTaxLiability_TextChanged;
				}
				_txtNetTaxLiability = value;
				if (_txtNetTaxLiability != null) {
					_txtNetTaxLiability.TextChanged += txtNetTaxLiability_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label98 {
			get {
				return _Label98;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label98 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label97 {
			get {
				return _Label97;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label97 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label141 {
			get {
				return _Label141;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label141 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label272 {
			get {
				return _Label272;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label272 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label273 {
			get {
				return _Label273;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label273 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label274 {
			get {
				return _Label274;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label274 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label275 {
			get {
				return _Label275;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label275 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label276 {
			get {
				return _Label276;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_Label276 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSITAXTotal {
			get { return _txtSITAXTotal; }
			set {
				if (_txtSITAXTotal != null) {
					_txtSITAXTotal.TextChanged -= txtSchdSITotal_TextChanged;
				}
				_txtSITAXTotal = value;
				if (_txtSITAXTotal != null) {
					_txtSITAXTotal.TextChanged += txtSchdSITotal_TextChanged;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSchdSITotal {
			get { return _txtSchdSITotal; }
			set {
				if (_txtSchdSITotal != null) {
					_txtSchdSITotal.TextChanged -= txtSchdSITotal_TextChanged;
				}
				_txtSchdSITotal = value;
				if (_txtSchdSITotal != null) {
					_txtSchdSITotal.TextChanged += txtSchdSITotal_TextChanged;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 {
			get { return _sprIncChargebleIT3; }
			set {
				if (_sprIncChargebleIT3 != null) {
					_sprIncChargebleIT3.Change -= sprIncChargebleIT3_Change;
					_sprIncChargebleIT3.ComboCloseUp -= sprIncChargebleIT3_ComboCloseUp;
					_sprIncChargebleIT3.Advance -= sprIncChargebleIT3_Advance;
					_sprIncChargebleIT3.MouseDown -= sprIncChargebleIT3_MouseDown;
					_sprIncChargebleIT3.Enter -= sprIncChargebleIT3_Enter;
					_sprIncChargebleIT3.Leave -= sprIncChargebleIT3_Leave;
				}
				_sprIncChargebleIT3 = value;
				if (_sprIncChargebleIT3 != null) {
					_sprIncChargebleIT3.Change += sprIncChargebleIT3_Change;
					_sprIncChargebleIT3.ComboCloseUp += sprIncChargebleIT3_ComboCloseUp;
					_sprIncChargebleIT3.Advance += sprIncChargebleIT3_Advance;
					_sprIncChargebleIT3.MouseDown += sprIncChargebleIT3_MouseDown;
					_sprIncChargebleIT3.Enter += sprIncChargebleIT3_Enter;
					_sprIncChargebleIT3.Leave += sprIncChargebleIT3_Leave;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 {
			get {
				return _sprIncChargebleIT3_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprIncChargebleIT3_Sheet1 = value;
			}
		}
		
		internal virtual TextBox txtTaxReliefAY {
			get {
				return _txtTaxReliefAY;
			}
			set {
				_txtTaxReliefAY = value;
			}
		}
		
		internal virtual TextBox txtSellerTDS {
			get { return _txtSellerTDS; }
			set {
				if (_txtSellerTDS != null) {
					_txtSellerTDS.TextChanged -= txtTotalTDS16_TextChanged;
				}
				_txtSellerTDS = value;
				if (_txtSellerTDS != null) {
					_txtSellerTDS.TextChanged += txtTotalTDS16_TextChanged;
				}
			}
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label277 {
			get { return _Label277; }
			set { _Label277 = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label278 {
			get { return _Label278; }
			set { _Label278 = value; }
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB {
			get { return _sprTDS26QB; }
			set {
				if (_sprTDS26QB != null) {
					_sprTDS26QB.Advance -= sprTDS26QB_Advance;
					_sprTDS26QB.MouseDown -= sprTDS26QB_MouseDown;
					_sprTDS26QB.Enter -= sprTDS26QB_Enter;
					_sprTDS26QB.Leave -= sprTDS26QB_Leave;
					_sprTDS26QB.Change -= sprTDS26QB_Change;
					_sprTDS26QB.ComboCloseUp -= sprTDS26QB_ComboCloseUp;
				}
				_sprTDS26QB = value;
				if (_sprTDS26QB != null) {
					_sprTDS26QB.Advance += sprTDS26QB_Advance;
					_sprTDS26QB.MouseDown += sprTDS26QB_MouseDown;
					_sprTDS26QB.Enter += sprTDS26QB_Enter;
					_sprTDS26QB.Leave += sprTDS26QB_Leave;
					_sprTDS26QB.Change += sprTDS26QB_Change;
					_sprTDS26QB.ComboCloseUp += sprTDS26QB_ComboCloseUp;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1 {
			get {
				return _sprTDS26QB_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprTDS26QB_Sheet1 = value;
			}
		}

		
		internal virtual PictureBox picValidateXML {
			get { return _picValidateXML; }
			set {
				if (_picValidateXML != null) {
					_picValidateXML.Click -= picValidateXML_Click;
					_picValidateXML.MouseEnter -= picValidateXML_MouseEnter;
				}
				_picValidateXML = value;
				if (_picValidateXML != null) {
					_picValidateXML.Click += picValidateXML_Click;
					_picValidateXML.MouseEnter += picValidateXML_MouseEnter;
				}
			}
		}
		
		internal virtual System.Windows.Forms.ToolTip ToolTip1 {
			get {
				return _ToolTip1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_ToolTip1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
			get { return _sprCGSetOffLOsses; }
			set {
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change -= sprCGSetOffLOsses_Change;
				}
				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change += sprCGSetOffLOsses_Change;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 {
			get {
				return _sprCGSetOffLOsses_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprCGSetOffLOsses_Sheet1 = value;
			}
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label255 {
			get { return _Label255; }
			set { _Label255 = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label258 {
			get { return _Label258; }
			set { _Label258 = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label259 {
			get { return _Label259; }
			set { _Label259 = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label260 {
			get { return _Label260; }
			set { _Label260 = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual ComboBox cboYNOutsideIndia {
			get { return _cboYNOutsideIndia; }
			set { _cboYNOutsideIndia = value; }
		}
		
		[DebuggerNonUserCode()]
		internal virtual Label Label261 {
			get { return _Label261; }
			set { _Label261 = value; }
		}

		internal virtual System.Windows.Forms.Panel pnlSTCG4 {
			get {
				return _pnlSTCG4;
			}
			set {
				_pnlSTCG4 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4 {
			get { return _sprSTCG4; }
			set {
				if (_sprSTCG4 != null) {
					_sprSTCG4.Advance -= sprSTCG4_Advance;
					_sprSTCG4.ComboCloseUp -= sprSTCG4_ComboCloseUp;
					_sprSTCG4.MouseDown -= sprSTCG4_MouseDown;
					_sprSTCG4.Change -= sprSTCG4_Change;
				}
				_sprSTCG4 = value;
				if (_sprSTCG4 != null) {
					_sprSTCG4.Advance += sprSTCG4_Advance;
					_sprSTCG4.ComboCloseUp += sprSTCG4_ComboCloseUp;
					_sprSTCG4.MouseDown += sprSTCG4_MouseDown;
					_sprSTCG4.Change += sprSTCG4_Change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9 {
			get {
				return _sprDeduct9;
			}
			set {
				if (_sprDeduct9 != null) {
					_sprDeduct9.Advance -= sprDeduct9_Advance;
					_sprDeduct9.ComboCloseUp -= sprDeduct9_ComboCloseUp;
					_sprDeduct9.MouseDown -= sprDeduct9_MouseDown;
					_sprDeduct9.Change -= sprDeduct9_Change;
				}
				_sprDeduct9 = value;
				if (_sprDeduct9 != null) {
					_sprDeduct9.Advance += sprDeduct9_Advance;
					_sprDeduct9.ComboCloseUp += sprDeduct9_ComboCloseUp;
					_sprDeduct9.MouseDown += sprDeduct9_MouseDown;
					_sprDeduct9.Change += sprDeduct9_Change;
				}
			}
		}


		internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1 {
			get {
				return _sprSTCG4_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprSTCG4_Sheet1 = value;
			}
		}

		[DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Button btnSTCG4 {
			get { return _btnSTCG4; }
			set {
				if (_btnSTCG4 != null) {
					_btnSTCG4.Click -= btnSTCG4_Click;
				}
				_btnSTCG4 = value;
				if (_btnSTCG4 != null) {
					_btnSTCG4.Click += btnSTCG4_Click;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Panel pnlLTCG9 {
			get {
				return _pnlLTCG9;
			}
			set {
				_pnlLTCG9 = value;
			}
		}


		internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1 {
			get {
				return _sprDeduct9_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprDeduct9_Sheet1 = value;
			}
		}
		
		[DebuggerNonUserCode()]
		internal virtual System.Windows.Forms.Button btnLTCG9 {
			get { return _btnLTCG9; }
			set {
				if (_btnLTCG9 != null) {
					_btnLTCG9.Click -= btnLTCG9_Click;
				}
				_btnLTCG9 = value;
				if (_btnLTCG9 != null) {
					_btnLTCG9.Click += btnLTCG9_Click;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOS2 {
			get { return _sprOS2; }
			set {
				if (_sprOS2 != null) {
					_sprOS2.Advance -= sprOS2_Advance;
					_sprOS2.Change -= sprOS2_Change;
					_sprOS2.ComboCloseUp -= sprOS2_ComboCloseUp;
					_sprOS2.MouseDown -= sprOS2_MouseDown;
					_sprOS2.Enter -= sprOS2_Enter;
					_sprOS2.Leave -= sprOS2_Leave;
				}
				_sprOS2 = value;
				if (_sprOS2 != null) {
					_sprOS2.Advance += sprOS2_Advance;
					_sprOS2.Change += sprOS2_Change;
					_sprOS2.ComboCloseUp += sprOS2_ComboCloseUp;
					_sprOS2.MouseDown += sprOS2_MouseDown;
					_sprOS2.Enter += sprOS2_Enter;
					_sprOS2.Leave += sprOS2_Leave;
				}
			}
		}
		
		internal virtual FarPoint.Win.Spread.SheetView sprOS2_Sheet1 {
			get {
				return _sprOS2_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode()]
			set {
				_sprOS2_Sheet1 = value;
			}
		}

		[DebuggerNonUserCode()]
		internal virtual TextBox txtDTAA {
			get { return _txtDTAA; }
			set {
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged -= txtOtherGrossIncome_TextChanged;
					_txtDTAA.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtDTAA = value;
				if (_txtDTAA != null) {
					_txtDTAA.TextChanged += txtOtherGrossIncome_TextChanged;
					_txtDTAA.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}

		internal virtual TextBox txtNetAgriIncome {
			get {
				return _txtNetAgriIncome;
			}
			set {
				if (_txtNetAgriIncome != null) {
					_txtNetAgriIncome.TextChanged -= txtNetAgriIncome_TextChanged;
				}
				_txtNetAgriIncome = value;
				if (_txtNetAgriIncome != null) {
					_txtNetAgriIncome.TextChanged += txtNetAgriIncome_TextChanged;
				}
			}
		}

		[DebuggerNonUserCode()]
		internal virtual Label Label111 {
			get { return _Label111; }
			set { _Label111 = value; }
		}

		internal virtual TextBox txtUnabsorbedAgriIncome {
			get {
				return _txtUnabsorbedAgriIncome;
			}
			set {
				if (_txtUnabsorbedAgriIncome != null) {
					_txtUnabsorbedAgriIncome.TextChanged -= txtNetAgriIncome_TextChanged;
				}
				_txtUnabsorbedAgriIncome = value;
				if (_txtUnabsorbedAgriIncome != null) {
					_txtUnabsorbedAgriIncome.TextChanged += txtNetAgriIncome_TextChanged;
				}
			}
		}

		[DebuggerNonUserCode()]
		internal virtual Label Label189 {
			get { return _Label189; }
			set { _Label189 = value; }
		}

		internal virtual TextBox txtExpenditureIncome {
			get {
				return _txtExpenditureIncome;
			}
			set {
				if (_txtExpenditureIncome != null) {
					_txtExpenditureIncome.TextChanged -= txtNetAgriIncome_TextChanged;
				}
				_txtExpenditureIncome = value;
				if (_txtExpenditureIncome != null) {
					_txtExpenditureIncome.TextChanged += txtNetAgriIncome_TextChanged;
				}
			}
		}
		[DebuggerNonUserCode()]
		internal virtual Label Label201 {
			get { return _Label201; }
			set { _Label201 = value; }
		}

	}
	
}
