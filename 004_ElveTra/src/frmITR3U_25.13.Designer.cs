using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR3U_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtSal16ia {
			get { return _txtSal16ia; }
			
			set {
				if (_txtSal16ia != null) {
					_txtSal16ia.TextChanged -= txtSal16ia_TextChanged;
				}
				_txtSal16ia = value;
				if (_txtSal16ia != null) {
					_txtSal16ia.TextChanged += txtSal16ia_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label396 {
			get { return _Label396; }
			
			set {
				_Label396 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label395 {
			get { return _Label395; }
			
			set {
				_Label395 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label394 {
			get { return _Label394; }
			
			set {
				_Label394 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label360 {
			get { return _Label360; }
			
			set {
				_Label360 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label361 {
			get { return _Label361; }
			
			set {
				_Label361 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtNetSalary {
			get { return _txtNetSalary; }
			
			set {
				if (_txtNetSalary != null) {
					_txtNetSalary.TextChanged -= txtNetSalary_TextChanged;
				}
				_txtNetSalary = value;
				if (_txtNetSalary != null) {
					_txtNetSalary.TextChanged += txtNetSalary_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label139 {
			get { return _Label139; }
			
			set {
				_Label139 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label137 {
			get { return _Label137; }
			
			set {
				_Label137 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSPassInc {
			get { return _txtOSPassInc; }
			
			set {
				if (_txtOSPassInc != null) {
					_txtOSPassInc.TextChanged -= txtOSbnksaving_TextChanged;
				}
				_txtOSPassInc = value;
				if (_txtOSPassInc != null) {
					_txtOSPassInc.TextChanged += txtOSbnksaving_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label140 {
			get { return _Label140; }
			
			set {
				_Label140 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtTot562x {
			get { return _txtTot562x; }
			
			set {
				if (_txtTot562x != null) {
					_txtTot562x.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtTot562x = value;
				if (_txtTot562x != null) {
					_txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label368 {
			get { return _Label368; }
			
			set {
				_Label368 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x {
			get { return _txtanyotherpropinadeqcons562x; }
			
			set {
				if (_txtanyotherpropinadeqcons562x != null) {
					_txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtanyotherpropinadeqcons562x = value;
				if (_txtanyotherpropinadeqcons562x != null) {
					_txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x {
			get { return _txtanyotherpropwithoutcons562x; }
			
			set {
				if (_txtanyotherpropwithoutcons562x != null) {
					_txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtanyotherpropwithoutcons562x = value;
				if (_txtanyotherpropwithoutcons562x != null) {
					_txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x {
			get { return _txtimmovpropinadeqcons562x; }
			
			set {
				if (_txtimmovpropinadeqcons562x != null) {
					_txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtimmovpropinadeqcons562x = value;
				if (_txtimmovpropinadeqcons562x != null) {
					_txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x {
			get { return _txtimmovpropwithoutcons562x; }
			
			set {
				if (_txtimmovpropwithoutcons562x != null) {
					_txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
					_txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtimmovpropwithoutcons562x = value;
				if (_txtimmovpropwithoutcons562x != null) {
					_txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
					_txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x {
			get { return _txtOSaggrtvaluewithoutcons562x; }
			
			set {
				if (_txtOSaggrtvaluewithoutcons562x != null) {
					_txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				if (_txtOSaggrtvaluewithoutcons562x != null) {
					_txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label367 {
			get { return _Label367; }
			
			set {
				_Label367 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label365 {
			get { return _Label365; }
			
			set {
				_Label365 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label364 {
			get { return _Label364; }
			
			set {
				_Label364 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label363 {
			get { return _Label363; }
			
			set {
				_Label363 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label362 {
			get { return _Label362; }
			
			set {
				_Label362 = value;
			}


		}
		internal virtual System.Windows.Forms.TextBox txtOSOthers {
			get { return _txtOSOthers; }
			
			set {
				if (_txtOSOthers != null) {
					_txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
				}
				_txtOSOthers = value;
				if (_txtOSOthers != null) {
					_txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label150 {
			get { return _Label150; }
			
			set {
				_Label150 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome {
			get { return _txtOtherGrossIncome; }
			
			set {
				if (_txtOtherGrossIncome != null) {
					_txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
				}
				_txtOtherGrossIncome = value;
				if (_txtOtherGrossIncome != null) {
					_txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label175 {
			get { return _Label175; }
			
			set {
				_Label175 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSOther {
			get { return _sprOSOther; }
			
			set {
				if (_sprOSOther != null) {
					_sprOSOther.Advance -= sprOSOther_Advance;
					_sprOSOther.MouseDown -= sprOSOther_MouseDown;
					_sprOSOther.Enter -= sprOSOther_Enter;
					_sprOSOther.Leave -= sprOSOther_Leave;
					_sprOSOther.Change -= sprOSOther_Change;
				}
				_sprOSOther = value;
				if (_sprOSOther != null) {
					_sprOSOther.Advance += sprOSOther_Advance;
					_sprOSOther.MouseDown += sprOSOther_MouseDown;
					_sprOSOther.Enter += sprOSOther_Enter;
					_sprOSOther.Leave += sprOSOther_Leave;
					_sprOSOther.Change += sprOSOther_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1 {
			get { return _sprOSOther_Sheet1; }
			
			set {
				_sprOSOther_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome {
			get { return _txtOS_SI_PassIncome; }
			
			set {
				if (_txtOS_SI_PassIncome != null) {
					_txtOS_SI_PassIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtOS_SI_PassIncome = value;
				if (_txtOS_SI_PassIncome != null) {
					_txtOS_SI_PassIncome.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69D {
			get { return _txtOS69D; }
			
			set {
				if (_txtOS69D != null) {
					_txtOS69D.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69D = value;
				if (_txtOS69D != null) {
					_txtOS69D.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSTotSI {
			get { return _txtOSTotSI; }
			
			set {
				if (_txtOSTotSI != null) {
					_txtOSTotSI.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
				}
				_txtOSTotSI = value;
				if (_txtOSTotSI != null) {
					_txtOSTotSI.TextChanged += txtIncomeFrmOthSrc_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS68 {
			get { return _txtOS68; }
			
			set {
				if (_txtOS68 != null) {
					_txtOS68.TextChanged -= txtOS68_TextChanged;
					_txtOS68.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS68 = value;
				if (_txtOS68 != null) {
					_txtOS68.TextChanged += txtOS68_TextChanged;
					_txtOS68.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69 {
			get { return _txtOS69; }
			
			set {
				if (_txtOS69 != null) {
					_txtOS69.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69 = value;
				if (_txtOS69 != null) {
					_txtOS69.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69A {
			get { return _txtOS69A; }
			
			set {
				if (_txtOS69A != null) {
					_txtOS69A.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69A = value;
				if (_txtOS69A != null) {
					_txtOS69A.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69B {
			get { return _txtOS69B; }
			
			set {
				if (_txtOS69B != null) {
					_txtOS69B.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69B = value;
				if (_txtOS69B != null) {
					_txtOS69B.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOS69C {
			get { return _txtOS69C; }
			
			set {
				if (_txtOS69C != null) {
					_txtOS69C.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS69C = value;
				if (_txtOS69C != null) {
					_txtOS69C.TextChanged += txtOS68_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSTot115BBE {
			get { return _txtOSTot115BBE; }
			
			set {
				if (_txtOSTot115BBE != null) {
					_txtOSTot115BBE.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtOSTot115BBE = value;
				if (_txtOSTot115BBE != null) {
					_txtOSTot115BBE.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label138 {
			get { return _Label138; }
			
			set {
				_Label138 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI {
			get { return _sprOSSI; }
			
			set {
				if (_sprOSSI != null) {
					_sprOSSI.Advance -= sprOSSI_Advance;
					_sprOSSI.MouseDown -= sprOSSI_MouseDown;
					_sprOSSI.Enter -= sprOSSI_Enter;
					_sprOSSI.Leave -= sprOSSI_Leave;
					_sprOSSI.Change -= sprOSSI_Change;
				}
				_sprOSSI = value;
				if (_sprOSSI != null) {
					_sprOSSI.Advance += sprOSSI_Advance;
					_sprOSSI.MouseDown += sprOSSI_MouseDown;
					_sprOSSI.Enter += sprOSSI_Enter;
					_sprOSSI.Leave += sprOSSI_Leave;
					_sprOSSI.Change += sprOSSI_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1 {
			get { return _sprOSSI_Sheet1; }
			
			set {
				_sprOSSI_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label378 {
			get { return _Label378; }
			
			set {
				_Label378 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label377 {
			get { return _Label377; }
			
			set {
				_Label377 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label376 {
			get { return _Label376; }
			
			set {
				_Label376 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSPFTax {
			get { return _txtOSPFTax; }
			
			set {
				_txtOSPFTax = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtOSPFIncome {
			get { return _txtOSPFIncome; }
			
			set {
				if (_txtOSPFIncome != null) {
					_txtOSPFIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
				}
				_txtOSPFIncome = value;
				if (_txtOSPFIncome != null) {
					_txtOSPFIncome.TextChanged += txtWinningFromLotteries_TextChanged;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label375 {
			get { return _Label375; }
			
			set {
				_Label375 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label374 {
			get { return _Label374; }
			
			set {
				_Label374 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label373 {
			get { return _Label373; }
			
			set {
				_Label373 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label372 {
			get { return _Label372; }
			
			set {
				_Label372 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label371 {
			get { return _Label371; }
			
			set {
				_Label371 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label370 {
			get { return _Label370; }
			
			set {
				_Label370 = value;
			}
		}
	}
}
