using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		[AccessedThroughProperty("sprSchDA")]
		private FarPoint.Win.Spread.FpSpread _sprSchDA;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchDA {
			get { return _sprSchDA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprSchDA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler2 = sprSchDA_Change;
				MouseEventHandler handler3 = sprSchDA_MouseDown;

				if (_sprSchDA != null) {
					_sprSchDA.Advance -= handler;
					_sprSchDA.Change -= handler2;
					((Control)_sprSchDA).MouseDown -= handler3;
				}

				_sprSchDA = value;

				if (_sprSchDA != null) {
					_sprSchDA.Advance += handler;
					_sprSchDA.Change += handler2;
					((Control)_sprSchDA).MouseDown += handler3;
				}
			}
		}

		[AccessedThroughProperty("sprSchDA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchDA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchDA_Sheet1 {
			get { return _sprSchDA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprSchDA_Sheet1 = value; }
		}

		[AccessedThroughProperty("Label510")]
		private Label _Label510;
		internal virtual Label Label510 {
			get { return _Label510; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label510 = value; }
		}

		[AccessedThroughProperty("sprSchIA")]
		private FarPoint.Win.Spread.FpSpread _sprSchIA;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchIA {
			get { return _sprSchIA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprSchIA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler2 = sprSchIA_Change;
				MouseEventHandler handler3 = sprSchIA_MouseDown;

				if (_sprSchIA != null) {
					_sprSchIA.Advance -= handler;
					_sprSchIA.Change -= handler2;
					((Control)_sprSchIA).MouseDown -= handler3;
				}

				_sprSchIA = value;

				if (_sprSchIA != null) {
					_sprSchIA.Advance += handler;
					_sprSchIA.Change += handler2;
					((Control)_sprSchIA).MouseDown += handler3;
				}
			}
		}

		[AccessedThroughProperty("sprSchIA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchIA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchIA_Sheet1 {
			get { return _sprSchIA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprSchIA_Sheet1 = value; }
		}

		[AccessedThroughProperty("Label645")]
		private Label _Label645;
		internal virtual Label Label645 {
			get { return _Label645; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label645 = value; }
		}

		[AccessedThroughProperty("TabPage27")]
		private TabPage _TabPage27;
		internal virtual TabPage TabPage27 {
			get { return _TabPage27; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabPage27 = value; }
		}

		[AccessedThroughProperty("Label797")]
		private Label _Label797;
		internal virtual Label Label797 {
			get { return _Label797; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label797 = value; }
		}

		[AccessedThroughProperty("txtTotalVDACG")]
		private TextBox _txtTotalVDACG;
		internal virtual TextBox txtTotalVDACG {
			get { return _txtTotalVDACG; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtCGC2_TextChanged;

				if (_txtTotalVDACG != null) {
					_txtTotalVDACG.TextChanged -= handler;
				}

				_txtTotalVDACG = value;

				if (_txtTotalVDACG != null) {
					_txtTotalVDACG.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label811")]
		private Label _Label811;
		internal virtual Label Label811 {
			get { return _Label811; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label811 = value; }
		}

		[AccessedThroughProperty("txtTotalVDABP")]
		private TextBox _txtTotalVDABP;
		internal virtual TextBox txtTotalVDABP {
			get { return _txtTotalVDABP; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalVDABP = value; }
		}

		[AccessedThroughProperty("Label812")]
		private Label _Label812;
		internal virtual Label Label812 {
			get { return _Label812; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label812 = value; }
		}

		[AccessedThroughProperty("sprVDA")]
		private FarPoint.Win.Spread.FpSpread _sprVDA;
		internal virtual FarPoint.Win.Spread.FpSpread sprVDA {
			get { return _sprVDA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprVDA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler handler2 = sprVDA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler handler3 = sprVDA_ComboCloseUp;
				MouseEventHandler handler4 = sprVDA_MouseDown;

				if (_sprVDA != null) {
					_sprVDA.Advance -= handler;
					_sprVDA.Change -= handler2;
					_sprVDA.ComboCloseUp -= handler3;
					((Control)_sprVDA).MouseDown -= handler4;
				}

				_sprVDA = value;

				if (_sprVDA != null) {
					_sprVDA.Advance += handler;
					_sprVDA.Change += handler2;
					_sprVDA.ComboCloseUp += handler3;
					((Control)_sprVDA).MouseDown += handler4;
				}
			}
		}

		[AccessedThroughProperty("sprVDA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1 {
			get { return _sprVDA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprVDA_Sheet1 = value; }
		}

		[AccessedThroughProperty("Label369")]
		private Label _Label369;
		internal virtual Label Label369 {
			get { return _Label369; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label369 = value; }
		}

		[AccessedThroughProperty("txtpartB1CGd")]
		private TextBox _txtpartB1CGd;
		internal virtual TextBox txtpartB1CGd {
			get { return _txtpartB1CGd; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtCGC2_TextChanged;
				EventHandler handler2 = txtPartB1CGe_TextChanged;

				if (_txtpartB1CGd != null) {
					_txtpartB1CGd.TextChanged -= handler;
					_txtpartB1CGd.TextChanged -= handler2;
				}

				_txtpartB1CGd = value;

				if (_txtpartB1CGd != null) {
					_txtpartB1CGd.TextChanged += handler;
					_txtpartB1CGd.TextChanged += handler2;
				}
			}
		}

		[AccessedThroughProperty("Label368")]
		private Label _Label368;
		internal virtual Label Label368 {
			get { return _Label368; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label368 = value; }
		}

		[AccessedThroughProperty("txtPartB1CGe")]
		private TextBox _txtPartB1CGe;
		internal virtual TextBox txtPartB1CGe {
			get { return _txtPartB1CGe; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtHPIncome_TextChanged;
				EventHandler handler2 = txtPartB1CGe_TextChanged;

				if (_txtPartB1CGe != null) {
					_txtPartB1CGe.TextChanged -= handler;
					_txtPartB1CGe.TextChanged -= handler2;
				}

				_txtPartB1CGe = value;

				if (_txtPartB1CGe != null) {
					_txtPartB1CGe.TextChanged += handler;
					_txtPartB1CGe.TextChanged += handler2;
				}
			}
		}

		[AccessedThroughProperty("Label370")]
		private Label _Label370;
		internal virtual Label Label370 {
			get { return _Label370; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label370 = value; }
		}

		[AccessedThroughProperty("txtIncExp1BUS80G")]
		private TextBox _txtIncExp1BUS80G;
		internal virtual TextBox txtIncExp1BUS80G {
			get { return _txtIncExp1BUS80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtIncExp1BUS80G != null) {
					_txtIncExp1BUS80G.TextChanged -= handler;
				}

				_txtIncExp1BUS80G = value;

				if (_txtIncExp1BUS80G != null) {
					_txtIncExp1BUS80G.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtIncExp3BUS80G")]
		private TextBox _txtIncExp3BUS80G;
		internal virtual TextBox txtIncExp3BUS80G {
			get { return _txtIncExp3BUS80G; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtIncExp3BUS80G != null) {
					_txtIncExp3BUS80G.TextChanged -= handler;
				}

				_txtIncExp3BUS80G = value;

				if (_txtIncExp3BUS80G != null) {
					_txtIncExp3BUS80G.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label778")]
		private Label _Label778;
		internal virtual Label Label778 {
			get { return _Label778; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label778 = value; }
		}

		[AccessedThroughProperty("Label777")]
		private Label _Label777;
		internal virtual Label Label777 {
			get { return _Label777; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label777 = value; }
		}

		[AccessedThroughProperty("txt7Total")]
		private TextBox _txt7Total;
		internal virtual TextBox txt7Total {
			get { return _txt7Total; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtGrossIncome_TextChanged;

				if (_txt7Total != null) {
					_txt7Total.TextChanged -= handler;
				}

				_txt7Total = value;

				if (_txt7Total != null) {
					_txt7Total.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtAmtDsllwblUs111RWS40AIA")]
		private TextBox _txtAmtDsllwblUs111RWS40AIA;
		internal virtual TextBox txtAmtDsllwblUs111RWS40AIA {
			get { return _txtAmtDsllwblUs111RWS40AIA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtAmtDsllwblUs111RWS40AIA != null) {
					_txtAmtDsllwblUs111RWS40AIA.TextChanged -= handler;
				}

				_txtAmtDsllwblUs111RWS40AIA = value;

				if (_txtAmtDsllwblUs111RWS40AIA != null) {
					_txtAmtDsllwblUs111RWS40AIA.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label364")]
		private Label _Label364;
		internal virtual Label Label364 {
			get { return _Label364; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label364 = value; }
		}

		[AccessedThroughProperty("txtAmtExemption11D2017")]
		private TextBox _txtAmtExemption11D2017;
		internal virtual TextBox txtAmtExemption11D2017 {
			get { return _txtAmtExemption11D2017; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtAmtExemption11D2017 != null) {
					_txtAmtExemption11D2017.TextChanged -= handler;
				}

				_txtAmtExemption11D2017 = value;

				if (_txtAmtExemption11D2017 != null) {
					_txtAmtExemption11D2017.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label365")]
		private Label _Label365;
		internal virtual Label Label365 {
			get { return _Label365; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label365 = value; }
		}

		[AccessedThroughProperty("Label366")]
		private Label _Label366;
		internal virtual Label Label366 {
			get { return _Label366; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label366 = value; }
		}

		[AccessedThroughProperty("txtTotalAddition")]
		private TextBox _txtTotalAddition;
		internal virtual TextBox txtTotalAddition {
			get { return _txtTotalAddition; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtBusinessTrustIncome_TextChanged;

				if (_txtTotalAddition != null) {
					_txtTotalAddition.TextChanged -= handler;
				}

				_txtTotalAddition = value;

				if (_txtTotalAddition != null) {
					_txtTotalAddition.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtBusinessTrustIncome")]
		private TextBox _txtBusinessTrustIncome;
		internal virtual TextBox txtBusinessTrustIncome {
			get { return _txtBusinessTrustIncome; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtBusinessTrustIncome_TextChanged;

				if (_txtBusinessTrustIncome != null) {
					_txtBusinessTrustIncome.TextChanged -= handler;
				}

				_txtBusinessTrustIncome = value;

				if (_txtBusinessTrustIncome != null) {
					_txtBusinessTrustIncome.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label367")]
		private Label _Label367;
		internal virtual Label Label367 {
			get { return _Label367; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label367 = value; }
		}

		[AccessedThroughProperty("chkAuto6")]
		private CheckBox _chkAuto6;
		internal virtual CheckBox chkAuto6 {
			get { return _chkAuto6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = chkAuto6_CheckedChanged;

				if (_chkAuto6 != null) {
					_chkAuto6.CheckedChanged -= handler;
				}

				_chkAuto6 = value;

				if (_chkAuto6 != null) {
					_chkAuto6.CheckedChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("mskDate9A")]
		private MaskedTextBox _mskDate9A;
		internal virtual MaskedTextBox mskDate9A {
			get { return _mskDate9A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _mskDate9A = value; }
		}

		[AccessedThroughProperty("Label640")]
		private Label _Label640;
		internal virtual Label Label640 {
			get { return _Label640; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label640 = value; }
		}

		[AccessedThroughProperty("Label355")]
		private Label _Label355;
		internal virtual Label Label355 {
			get { return _Label355; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label355 = value; }
		}

		[AccessedThroughProperty("txtTotalDed")]
		private TextBox _txtTotalDed;
		internal virtual TextBox txtTotalDed {
			get { return _txtTotalDed; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtBusinessTrustIncome_TextChanged;

				if (_txtTotalDed != null) {
					_txtTotalDed.TextChanged -= handler;
				}

				_txtTotalDed = value;

				if (_txtTotalDed != null) {
					_txtTotalDed.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label356")]
		private Label _Label356;
		internal virtual Label Label356 {
			get { return _Label356; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label356 = value; }
		}

		[AccessedThroughProperty("Label357")]
		private Label _Label357;
		internal virtual Label Label357 {
			get { return _Label357; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label357 = value; }
		}

		[AccessedThroughProperty("Label358")]
		private Label _Label358;
		internal virtual Label Label358 {
			get { return _Label358; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label358 = value; }
		}

		[AccessedThroughProperty("Label359")]
		private Label _Label359;
		internal virtual Label Label359 {
			get { return _Label359; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label359 = value; }
		}

		[AccessedThroughProperty("txtIncomeChargeableUs12")]
		private TextBox _txtIncomeChargeableUs12;
		internal virtual TextBox txtIncomeChargeableUs12 {
			get { return _txtIncomeChargeableUs12; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtIncomeChargeableUs12 != null) {
					_txtIncomeChargeableUs12.TextChanged -= handler;
				}

				_txtIncomeChargeableUs12 = value;

				if (_txtIncomeChargeableUs12 != null) {
					_txtIncomeChargeableUs12.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtIncomeExemptionUs11")]
		private TextBox _txtIncomeExemptionUs11;
		internal virtual TextBox txtIncomeExemptionUs11 {
			get { return _txtIncomeExemptionUs11; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtIncomeExemptionUs11 != null) {
					_txtIncomeExemptionUs11.TextChanged -= handler;
				}

				_txtIncomeExemptionUs11 = value;

				if (_txtIncomeExemptionUs11 != null) {
					_txtIncomeExemptionUs11.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtAmtAccumulated112")]
		private TextBox _txtAmtAccumulated112;
		internal virtual TextBox txtAmtAccumulated112 {
			get { return _txtAmtAccumulated112; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtAmtDeemedToBeApplied_TextChanged;

				if (_txtAmtAccumulated112 != null) {
					_txtAmtAccumulated112.TextChanged -= handler;
				}

				_txtAmtAccumulated112 = value;

				if (_txtAmtAccumulated112 != null) {
					_txtAmtAccumulated112.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("txtIncomeChargeable11B")]
		private TextBox _txtIncomeChargeable11B;
		internal virtual TextBox txtIncomeChargeable11B {
			get { return _txtIncomeChargeable11B; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtIncomeChargeable11B_TextChanged;

				if (_txtIncomeChargeable11B != null) {
					_txtIncomeChargeable11B.TextChanged -= handler;
				}

				_txtIncomeChargeable11B = value;

				if (_txtIncomeChargeable11B != null) {
					_txtIncomeChargeable11B.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label360")]
		private Label _Label360;
		internal virtual Label Label360 {
			get { return _Label360; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label360 = value; }
		}

		[AccessedThroughProperty("cboYesno")]
		private ComboBox _cboYesno;
		internal virtual ComboBox cboYesno {
			get { return _cboYesno; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboYesno = value; }
		}

		[AccessedThroughProperty("Label361")]
		private Label _Label361;
		internal virtual Label Label361 {
			get { return _Label361; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label361 = value; }
		}

		[AccessedThroughProperty("Label362")]
		private Label _Label362;
		internal virtual Label Label362 {
			get { return _Label362; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label362 = value; }
		}

		[AccessedThroughProperty("txtIncomeHeldUnderTrust")]
		private TextBox _txtIncomeHeldUnderTrust;
		internal virtual TextBox txtIncomeHeldUnderTrust {
			get { return _txtIncomeHeldUnderTrust; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtIncomeHeldUnderTrust = value; }
		}

		[AccessedThroughProperty("txtAmtAccumulatedAmtTotal")]
		private TextBox _txtAmtAccumulatedAmtTotal;
		internal virtual TextBox txtAmtAccumulatedAmtTotal {
			get { return _txtAmtAccumulatedAmtTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtAmtDeemedToBeApplied_TextChanged;

				if (_txtAmtAccumulatedAmtTotal != null) {
					_txtAmtAccumulatedAmtTotal.TextChanged -= handler;
				}

				_txtAmtAccumulatedAmtTotal = value;

				if (_txtAmtAccumulatedAmtTotal != null) {
					_txtAmtAccumulatedAmtTotal.TextChanged += handler;
				}
			}
		}

		[AccessedThroughProperty("Label363")]
		private Label _Label363;
		internal virtual Label Label363 {
			get { return _Label363; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label363 = value; }
		}

		[AccessedThroughProperty("Label353")]
		private Label _Label353;
		internal virtual Label Label353 {
			get { return _Label353; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label353 = value; }
		}
	}
}
