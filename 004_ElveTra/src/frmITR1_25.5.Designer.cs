using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtParents {
			get { return _txtParents; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtSelfAndFamily_TextChanged;
				TextBox textBoxLocal = _txtParents;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
				}
				_txtParents = value;
				textBoxLocal = _txtParents;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeduction {
			get { return _txtDeduction; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtDeduction = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime {
			get { return _cboNewTaxRegime; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboNewTaxRegime = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label62 {
			get { return _Label62; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label62 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label315 {
			get { return _Label315; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label315 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls {
			get { return _sprOSAccruDtls; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls = value;
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1 {
			get { return _sprOSAccruDtls_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprOSAccruDtls_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprTxPayment {
			get { return _sprTxPayment; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprTxPayment_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = this.sprTxPayment_Change;
				MouseEventHandler mouseEventHandler = this.sprTxPayment_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprTxPayment;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.Change -= eventHandler1;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				_sprTxPayment = value;
				spreadLocal = _sprTxPayment;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.Change += eventHandler1;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprTxPayment_Sheet1 {
			get { return _sprTxPayment_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprTxPayment_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i {
			get { return _cboclauseiv7provisio139i; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboclauseiv7provisio139i = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label93 {
			get { return _Label93; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label93 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType {
			get { return _sprclauseiv7provisio139iType; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				MouseEventHandler mouseEventHandler = this.sprclauseiv7provisio139iType_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.sprclauseiv7provisio139iType_Advance;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprclauseiv7provisio139iType;
				if (spreadLocal != null) {
					spreadLocal.MouseDown -= mouseEventHandler;
					spreadLocal.Advance -= eventHandler;
				}
				_sprclauseiv7provisio139iType = value;
				spreadLocal = _sprclauseiv7provisio139iType;
				if (spreadLocal != null) {
					spreadLocal.MouseDown += mouseEventHandler;
					spreadLocal.Advance += eventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1 {
			get { return _sprclauseiv7provisio139iType_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprclauseiv7provisio139iType_Sheet1 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSal89A {
			get { return _sprSal89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler eventHandler = this.sprSal89A_Change;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler1 = this.sprSal89A_Advance;
				MouseEventHandler mouseEventHandler = this.sprSal89A_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprSal89A;
				if (spreadLocal != null) {
					spreadLocal.Change -= eventHandler;
					spreadLocal.Advance -= eventHandler1;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				_sprSal89A = value;
				spreadLocal = _sprSal89A;
				if (spreadLocal != null) {
					spreadLocal.Change += eventHandler;
					spreadLocal.Advance += eventHandler1;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSal89A_Sheet1 {
			get { return _sprSal89A_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_sprSal89A_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSalNotified89A {
			get { return _txtSalNotified89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtSal_TextChanged;
				TextBox textBoxLocal = _txtSalNotified89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
				}
				_txtSalNotified89A = value;
				textBoxLocal = _txtSalNotified89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label59 {
			get { return _Label59; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label59 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSalOthNotified89A {
			get { return _txtSalOthNotified89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtSal_TextChanged;
				TextBox textBoxLocal = _txtSalOthNotified89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
				}
				_txtSalOthNotified89A = value;
				textBoxLocal = _txtSalOthNotified89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label124 {
			get { return _Label124; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label124 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIncreliefus89A {
			get { return _txtIncreliefus89A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtSal_TextChanged;
				TextBox textBoxLocal = _txtIncreliefus89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
				}
				_txtIncreliefus89A = value;
				textBoxLocal = _txtIncreliefus89A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label126 {
			get { return _Label126; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label126 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS {
			get { return _txtIncreliefus89AOS; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtDed57iia_TextChanged;
				TextBox textBoxLocal = _txtIncreliefus89AOS;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
				}
				_txtIncreliefus89AOS = value;
				textBoxLocal = _txtIncreliefus89AOS;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label127 {
			get { return _Label127; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label127 = value;
			}
		}
		internal virtual System.Windows.Forms.Label lblITR1 {
			get { return _lblITR1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_lblITR1 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboNewregmOUT {
			get { return _cboNewregmOUT; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboNewregmOUT = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label1 {
			get { return _Label1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label1 = value;
			}
		}
		internal virtual System.Windows.Forms.PictureBox piclocknewregime {
			get { return _piclocknewregime; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.piclocknewregime_Click;
				PictureBox pictureBoxLocal = _piclocknewregime;
				if (pictureBoxLocal != null) {
					pictureBoxLocal.Click -= eventHandler;
				}
				_piclocknewregime = value;
				pictureBoxLocal = _piclocknewregime;
				if (pictureBoxLocal != null) {
					pictureBoxLocal.Click += eventHandler;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label474 {
			get { return _Label474; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label474 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80DD {
			get { return _spr80DD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.spr80DD_Advance;
				EventHandler eventHandler1 = this.spr80DD_Enter;
				EventHandler eventHandler2 = this.spr80DD_Leave;
				MouseEventHandler mouseEventHandler = this.spr80DD_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _spr80DD;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.Enter -= eventHandler1;
					spreadLocal.Leave -= eventHandler2;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				_spr80DD = value;
				spreadLocal = _spr80DD;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.Enter += eventHandler1;
					spreadLocal.Leave += eventHandler2;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1 {
			get { return _spr80DD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_spr80DD_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCOther {
			get { return _txt80GGCOther; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCOther = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCCash {
			get { return _txt80GGCCash; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCCash = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt {
			get { return _txt80GGCeligibleamt; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCeligibleamt = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txt80GGCTotal {
			get { return _txt80GGCTotal; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txt80GGCTotal = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label473 {
			get { return _Label473; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label473 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC {
			get { return _spr80GGC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.spr80GGC_Advance;
				MouseEventHandler mouseEventHandler = this.spr80GGC_MouseDown;
				EventHandler eventHandler1 = this.spr80GGC_Leave;
				EventHandler eventHandler2 = this.spr80GGC_Enter;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler3 = this.spr80GGC_Change;
				FarPoint.Win.Spread.FpSpread spreadLocal = _spr80GGC;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.MouseDown -= mouseEventHandler;
					spreadLocal.Leave -= eventHandler1;
					spreadLocal.Enter -= eventHandler2;
					spreadLocal.Change -= eventHandler3;
				}
				_spr80GGC = value;
				spreadLocal = _spr80GGC;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.MouseDown += mouseEventHandler;
					spreadLocal.Leave += eventHandler1;
					spreadLocal.Enter += eventHandler2;
					spreadLocal.Change += eventHandler3;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1 {
			get { return _spr80GGC_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_spr80GGC_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label480 {
			get { return _Label480; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label480 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread spr80U {
			get { return _spr80U; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = this.spr80U_Advance;
				EventHandler eventHandler1 = this.spr80U_Enter;
				EventHandler eventHandler2 = this.spr80U_Leave;
				MouseEventHandler mouseEventHandler = this.spr80U_MouseDown;
				FarPoint.Win.Spread.FpSpread spreadLocal = _spr80U;
				if (spreadLocal != null) {
					spreadLocal.Advance -= eventHandler;
					spreadLocal.Enter -= eventHandler1;
					spreadLocal.Leave -= eventHandler2;
					spreadLocal.MouseDown -= mouseEventHandler;
				}
				_spr80U = value;
				spreadLocal = _spr80U;
				if (spreadLocal != null) {
					spreadLocal.Advance += eventHandler;
					spreadLocal.Enter += eventHandler1;
					spreadLocal.Leave += eventHandler2;
					spreadLocal.MouseDown += mouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1 {
			get { return _spr80U_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_spr80U_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboITRDueDate {
			get { return _cboITRDueDate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_cboITRDueDate = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label466 {
			get { return _Label466; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label466 = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkprintdate {
			get { return _chkprintdate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_chkprintdate = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox ChkuploadITR {
			get { return _ChkuploadITR; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_ChkuploadITR = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkPDF {
			get { return _chkPDF; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_chkPDF = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label129 {
			get { return _Label129; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label129 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtLTCG112A {
			get { return _txtLTCG112A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = this.txtSalIncome_TextChanged;
				EventHandler eventHandler1 = this.txtLTCG112A_TextChanged;
				TextBox textBoxLocal = _txtLTCG112A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged -= eventHandler;
					textBoxLocal.TextChanged -= eventHandler1;
				}
				_txtLTCG112A = value;
				textBoxLocal = _txtLTCG112A;
				if (textBoxLocal != null) {
					textBoxLocal.TextChanged += eventHandler;
					textBoxLocal.TextChanged += eventHandler1;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCGCost {
			get { return _txtCGCost; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtCGCost = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCGSale {
			get { return _txtCGSale; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_txtCGSale = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label61 {
			get { return _Label61; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label61 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label99 {
			get { return _Label99; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label99 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label128 {
			get { return _Label128; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label128 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label193 {
			get { return _Label193; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				_Label193 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation {
			get { return _sprHRACalculation; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler eventHandler = this.sprHRACalculation_Change;
				FarPoint.Win.Spread.FpSpread spreadLocal = _sprHRACalculation;
				if (spreadLocal != null) {
					spreadLocal.Change -= eventHandler;
				}
				_sprHRACalculation = value;
				spreadLocal = _sprHRACalculation;
				if (spreadLocal != null) {
					spreadLocal.Change += eventHandler;
				}
			}
		}
	}
}
