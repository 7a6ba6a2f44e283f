using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		internal virtual Button Button92 {
			get { return _Button92; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button92 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread92 {
			get { return _FpSpread92; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread92 = value; }
		}
		internal virtual Button Button97 {
			get { return _Button97; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button97 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread97 {
			get { return _FpSpread97; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread97 = value; }
		}
		internal virtual FarPoint.Win.Spread.SheetView SheetView1 {
			get { return _SheetView1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _SheetView1 = value; }
		}
		internal virtual Panel Panel103 {
			get { return _Panel103; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel103 = value; }
		}
		internal virtual Button Button98 {
			get { return _Button98; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button98 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread98 {
			get { return _FpSpread98; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread98 = value; }
		}
		internal virtual Panel Panel104 {
			get { return _Panel104; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel104 = value; }
		}
		internal virtual Button Button99 {
			get { return _Button99; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button99 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread99 {
			get { return _FpSpread99; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread99 = value; }
		}
		internal virtual Panel Panel105 {
			get { return _Panel105; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel105 = value; }
		}
		internal virtual Button Button100 {
			get { return _Button100; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button100 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread100 {
			get { return _FpSpread100; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread100 = value; }
		}
		internal virtual Panel Panel106 {
			get { return _Panel106; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Panel106 = value; }
		}
		internal virtual Button Button101 {
			get { return _Button101; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Button101 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread FpSpread101 {
			get { return _FpSpread101; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread101 = value; }
		}
		internal virtual Label Label35 {
			get { return _Label35; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label35 = value; }
		}
		internal virtual TextBox txtCIN {
			get { return _txtCIN; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtCIN = value; }
		}
		internal virtual Label Label16 {
			get { return _Label16; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label16 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprMAT15 {
			get { return _sprMAT15; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler handler = sprMAT_Change;
				var tmp = _sprMAT15;
				if ((tmp != null)) {
					tmp.Change -= handler;
				}
				_sprMAT15 = value;
				tmp = _sprMAT15;
				if ((tmp != null)) {
					tmp.Change += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprMAT_Sheet1 {
			get { return _sprMAT_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprMAT_Sheet1 = value; }
		}
		internal virtual ComboBox cboPLAcntPrepAsperAGM {
			get { return _cboPLAcntPrepAsperAGM; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcntPrepAsperAGM = value; }
		}
		internal virtual ComboBox cboPLAcctFlg {
			get { return _cboPLAcctFlg; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcctFlg = value; }
		}
		internal virtual ComboBox cboPLAcntPrepSchedVICompAct {
			get { return _cboPLAcntPrepSchedVICompAct; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboPLAcntPrepSchedVICompAct = value; }
		}
		internal virtual Label Label64 {
			get { return _Label64; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label64 = value; }
		}
		internal virtual Label Label71 {
			get { return _Label71; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label71 = value; }
		}
		internal virtual Label Label133 {
			get { return _Label133; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label133 = value; }
		}
		internal virtual Label Label199 {
			get { return _Label199; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label199 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprMATC {
			get { return _sprMATC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler handler = sprMATC_Change;
				var tmp = _sprMATC;
				if ((tmp != null)) {
					tmp.Change -= handler;
				}
				_sprMATC = value;
				tmp = _sprMATC;
				if ((tmp != null)) {
					tmp.Change += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprMATC_Sheet1 {
			get { return _sprMATC_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprMATC_Sheet1 = value; }
		}
		internal virtual TextBox txtAmtOfTaxWithCred {
			get { return _txtAmtOfTaxWithCred; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAmtOfTaxWithCred = value; }
		}
		internal virtual TextBox txtTaxOthProvCurrAssYr {
			get { return _txtTaxOthProvCurrAssYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
				var tmp = _txtTaxOthProvCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtTaxOthProvCurrAssYr = value;
				tmp = _txtTaxOthProvCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}
		internal virtual TextBox txtTaxUs115JBCurrAssYr {
			get { return _txtTaxUs115JBCurrAssYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
				var tmp = _txtTaxUs115JBCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtTaxUs115JBCurrAssYr = value;
				tmp = _txtTaxUs115JBCurrAssYr;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}
		internal virtual Label Label134 {
			get { return _Label134; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label134 = value; }
		}
		internal virtual Label Label135 {
			get { return _Label135; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label135 = value; }
		}
		internal virtual Label Label136 {
			get { return _Label136; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label136 = value; }
		}
		internal virtual Label Label163 {
			get { return _Label163; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label163 = value; }
		}
		internal virtual Label Label164 {
			get { return _Label164; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label164 = value; }
		}
		internal virtual TextBox txtAmtMATLiabAllAssYrAvailSubseqYr {
			get { return _txtAmtMATLiabAllAssYrAvailSubseqYr; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtAmtMATLiabAllAssYrAvailSubseqYr = value; }
		}
		internal virtual TextBox txtAmtTaxCredUs115JAA {
			get { return _txtAmtTaxCredUs115JAA; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler handler = txtAmtTaxCredUs115JAA_TextChanged;
				var tmp = _txtAmtTaxCredUs115JAA;
				if ((tmp != null)) {
					tmp.TextChanged -= handler;
				}
				_txtAmtTaxCredUs115JAA = value;
				tmp = _txtAmtTaxCredUs115JAA;
				if ((tmp != null)) {
					tmp.TextChanged += handler;
				}
			}
		}
		internal virtual Label Label165 {
			get { return _Label165; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label165 = value; }
		}
		internal virtual Label Label197 {
			get { return _Label197; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label197 = value; }
		}
		internal virtual TabPage TabPage4 {
			get { return _TabPage4; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TabPage4 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBBS {
			get { return _sprBBS; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprBBS_Advance;
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprBBS_Change;
				MouseEventHandler MouseEventHandler = sprBBS_MouseDown;
				var tmp = _sprBBS;
				if ((tmp != null)) {
					tmp.Advance -= AdvanceEventHandler;
					tmp.Change -= ChangeEventHandler;
					((Control)tmp).MouseDown -= MouseEventHandler;
				}
				_sprBBS = value;
				tmp = _sprBBS;
				if ((tmp != null)) {
					tmp.Advance += AdvanceEventHandler;
					tmp.Change += ChangeEventHandler;
					((Control)tmp).MouseDown += MouseEventHandler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBBS_Sheet1 {
			get { return _sprBBS_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprBBS_Sheet1 = value; }
		}
		internal virtual Label Label124 {
			get { return _Label124; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label124 = value; }
		}
		internal virtual Label Label132 {
			get { return _Label132; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label132 = value; }
		}
		internal virtual TextBox txtIncChargeableNormalRate {
			get { return _txtIncChargeableNormalRate; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtIncChargeableNormalRate = value; }
		}
		internal virtual Label Label180 {
			get { return _Label180; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label180 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprBBSDetail {
			get { return _sprBBSDetail; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprBBSDetail_Advance;
				MouseEventHandler MouseEventHandler1 = sprBBSDetail_MouseDown;
				var tmp = _sprBBSDetail;
				if ((tmp != null)) {
					tmp.Advance -= AdvanceEventHandler;
					((Control)tmp).MouseDown -= MouseEventHandler1;
				}
				_sprBBSDetail = value;
				tmp = _sprBBSDetail;
				if ((tmp != null)) {
					tmp.Advance += AdvanceEventHandler;
					((Control)tmp).MouseDown += MouseEventHandler1;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprBBSDetail_Sheet1 {
			get { return _sprBBSDetail_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprBBSDetail_Sheet1 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses {
			get { return _sprSetoffBfLosses; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler handler = sprSetoffBfLosses_Change;
				var tmp = _sprSetoffBfLosses;
				if ((tmp != null)) {
					tmp.Change -= handler;
				}
				_sprSetoffBfLosses = value;
				tmp = _sprSetoffBfLosses;
				if ((tmp != null)) {
					tmp.Change += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1 {
			get { return _sprSetoffBfLosses_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprSetoffBfLosses_Sheet1 = value; }
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff {
			get { return _sprCurrYearSetoff; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler handler = sprCurrYearSetoff_Change;
				var tmp = _sprCurrYearSetoff;
				if ((tmp != null)) {
					tmp.Change -= handler;
				}
				_sprCurrYearSetoff = value;
				tmp = _sprCurrYearSetoff;
				if ((tmp != null)) {
					tmp.Change += handler;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1 {
			get { return _sprCurrYearSetoff_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprCurrYearSetoff_Sheet1 = value; }
		}
		internal virtual Label Label69 {
			get { return _Label69; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label69 = value; }
		}
		internal virtual Label lblFillFrom {
			get { return _lblFillFrom; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _lblFillFrom = value; }
		}
		internal virtual PictureBox PicPrint {
			get { return _PicPrint; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler ClickHandler = PicPrint_Click;
				EventHandler MouseEnterHandler = PicPrint_MouseEnter;
				var tmp = _PicPrint;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				_PicPrint = value;
				tmp = _PicPrint;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
		internal virtual PictureBox PicFillFrmComputation {
			get { return _PicFillFrmComputation; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler ClickHandler = PicFillFrmComputation_Click;
				EventHandler MouseEnterHandler = PicFillFrmComputation_MouseEnter;
				var tmp = _PicFillFrmComputation;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				_PicFillFrmComputation = value;
				tmp = _PicFillFrmComputation;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
		internal virtual PictureBox PicValidateData {
			get { return _PicValidateData; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				EventHandler ClickHandler = PicValidateData_Click;
				EventHandler MouseEnterHandler = PicValidateData_MouseEnter;
				var tmp = _PicValidateData;
				if ((tmp != null)) {
					tmp.Click -= ClickHandler;
					tmp.MouseEnter -= MouseEnterHandler;
				}
				_PicValidateData = value;
				tmp = _PicValidateData;
				if ((tmp != null)) {
					tmp.Click += ClickHandler;
					tmp.MouseEnter += MouseEnterHandler;
				}
			}
		}
	}
}
