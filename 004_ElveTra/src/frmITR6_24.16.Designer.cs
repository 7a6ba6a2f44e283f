using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1 {
			get { return _sprOtherExemptDetails_Sheet1; }
			set { _sprOtherExemptDetails_Sheet1 = value; }
		}
		TextBox _txtNetAgriIncome;
		
		internal virtual TextBox txtNetAgriIncome {
			get { return _txtNetAgriIncome; }
			set {
				EventHandler eventHandler = txtInterestExmptIncome_TextChanged;
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged -= eventHandler;
                }

                _txtNetAgriIncome = value;
                if (_txtNetAgriIncome != null)
                {
                    _txtNetAgriIncome.TextChanged += eventHandler;
                }
            }
		}
		
		Label _Label194;
		internal virtual Label Label194 {
			get { return _Label194; }
			set { _Label194 = value; }
		}
		
		TextBox _txtUnabsorbedAgriIncome;
		internal virtual TextBox txtUnabsorbedAgriIncome {
			get { return _txtUnabsorbedAgriIncome; }
			set {
				EventHandler eventHandler = txtGrossAgri_TextChanged;
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged -= eventHandler;
                }

                _txtUnabsorbedAgriIncome = value;
                if (_txtUnabsorbedAgriIncome != null)
                {
                    _txtUnabsorbedAgriIncome.TextChanged += eventHandler;
                }
            }
		}
		
		Label _Label359;
		internal virtual Label Label359 {
			get { return _Label359; }
			set { _Label359 = value; }
		}
		
		TextBox _txtExpenditureIncome;
		internal virtual TextBox txtExpenditureIncome {
			get { return _txtExpenditureIncome; }
			set {
				EventHandler eventHandler = txtGrossAgri_TextChanged;
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged -= eventHandler;
                }

                _txtExpenditureIncome = value;
                if (_txtExpenditureIncome != null)
                {
                    _txtExpenditureIncome.TextChanged += eventHandler;
                }
            }
		}
		
		Label _Label360;
		internal virtual Label Label360 {
			get { return _Label360; }
			set { _Label360 = value; }
		}
		
		Label _Label361;
		internal virtual Label Label361 {
			get { return _Label361; }
			set { _Label361 = value; }
		}
		
		Label _Label438;
		internal virtual Label Label438 {
			get { return _Label438; }
			set { _Label438 = value; }
		}
		
		TextBox _txtISchEITotal;
		internal virtual TextBox txtISchEITotal {
			get { return _txtISchEITotal; }
			set { _txtISchEITotal = value; }
		}
		
		TextBox _txtOtherExemptIncome;
		
		internal virtual TextBox txtOtherExemptIncome {
			get { return _txtOtherExemptIncome; }
			set {
				EventHandler eventHandler = txtInterestExmptIncome_TextChanged;
				EventHandler eventHandler1 = txtInterestExmptIncome_TextChanged;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= eventHandler;
                    _txtOtherExemptIncome.TextChanged -= eventHandler1;
                }

                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += eventHandler;
                    _txtOtherExemptIncome.TextChanged += eventHandler1;
                }
            }
		}
		
		TextBox _txtGrossAgri;
		
		internal virtual TextBox txtGrossAgri {
			get { return _txtGrossAgri; }
			set {
				EventHandler eventHandler = txtGrossAgri_TextChanged;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged -= eventHandler;
                }

                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += eventHandler;
                }
            }
		}
		
		TextBox _txtInterestExmptIncome;
		internal virtual TextBox txtInterestExmptIncome {
			get { return _txtInterestExmptIncome; }
			set {
				EventHandler eventHandler = txtInterestExmptIncome_TextChanged;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= eventHandler;
                }

                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += eventHandler;
                }
            }
		}
		
		Label _Label439;
		internal virtual Label Label439 {
			get { return _Label439; }
			set { _Label439 = value; }
		}
		
		GroupBox _grbITRDetails;
		internal virtual GroupBox grbITRDetails {
			get { return _grbITRDetails; }
			set { _grbITRDetails = value; }
		}
		
		TextBox _txtSalRemrtnToPartnerFirm;
		internal virtual TextBox txtSalRemrtnToPartnerFirm {
			get { return _txtSalRemrtnToPartnerFirm; }
			set { _txtSalRemrtnToPartnerFirm = value; }
		}
		
		Label _lbl44AESal;
		internal virtual Label lbl44AESal {
			get { return _lbl44AESal; }
			set { _lbl44AESal = value; }
		}
		
		Button _btnITRDetails;
		internal virtual Button btnITRDetails {
			get { return _btnITRDetails; }
			set {
				EventHandler eventHandler = btnITRDetails_Click;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click -= eventHandler;
                }

                _btnITRDetails = value;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click += eventHandler;
                }
            }
		}
		
		TextBox _txtITRDetails;
		internal virtual TextBox txtITRDetails {
			get { return _txtITRDetails; }
			set { _txtITRDetails = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprITRDetails;
		internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails {
			get { return _sprITRDetails; }
			set {
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprITRDetails_Change;
				MouseEventHandler mouseEventHandler = sprITRDetails_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITRDetails_Advance;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change -= changeEventHandler;
                    _sprITRDetails.MouseDown -= mouseEventHandler;
                    _sprITRDetails.Advance -= advanceEventHandler;
                }

                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change += changeEventHandler;
                    _sprITRDetails.MouseDown += mouseEventHandler;
                    _sprITRDetails.Advance += advanceEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1 {
			get { return _sprITRDetails_Sheet1; }
			set { _sprITRDetails_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4 {
			get { return _sprSchITR2FA4; }
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA4_ComboCloseUp1;
				MouseEventHandler mouseEventHandler = sprSchITR2FA4_MouseDown;
				EventHandler eventHandler = sprSchITR2FA4_Enter;
				EventHandler eventHandler1 = sprSchITR2FA4_Leave;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA4.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA4.Enter -= eventHandler;
                    _sprSchITR2FA4.Leave -= eventHandler1;
                }

                _sprSchITR2FA4 = value;
                if (_sprSchITR2FA4 != null)
                {
                    _sprSchITR2FA4.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA4.MouseDown += mouseEventHandler;
                    _sprSchITR2FA4.Enter += eventHandler;
                    _sprSchITR2FA4.Leave += eventHandler1;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1 {
			get { return _sprSchITR2FA4_Sheet1; }
			set { _sprSchITR2FA4_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3 {
			get { return _sprSchITR2FA3; }
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA3_ComboCloseUp1;
				MouseEventHandler mouseEventHandler = sprSchITR2FA3_MouseDown;
				EventHandler eventHandler = sprSchITR2FA3_Leave;
				EventHandler eventHandler1 = sprSchITR2FA3_Enter;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA3.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA3.Leave -= eventHandler;
                    _sprSchITR2FA3.Enter -= eventHandler1;
                }

                _sprSchITR2FA3 = value;
                if (_sprSchITR2FA3 != null)
                {
                    _sprSchITR2FA3.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA3.MouseDown += mouseEventHandler;
                    _sprSchITR2FA3.Leave += eventHandler;
                    _sprSchITR2FA3.Enter += eventHandler1;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1 {
			get { return _sprSchITR2FA3_Sheet1; }
			set { _sprSchITR2FA3_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2 {
			get { return _sprSchITR2FA2; }
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSchITR2FA2_ComboCloseUp1;
				MouseEventHandler mouseEventHandler = sprSchITR2FA2_MouseDown;
				EventHandler eventHandler = sprSchITR2FA2_Leave;
				EventHandler eventHandler1 = sprSchITR2FA2_Enter;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSchITR2FA2.MouseDown -= mouseEventHandler;
                    _sprSchITR2FA2.Leave -= eventHandler;
                    _sprSchITR2FA2.Enter -= eventHandler1;
                }

                _sprSchITR2FA2 = value;
                if (_sprSchITR2FA2 != null)
                {
                    _sprSchITR2FA2.ComboCloseUp += editorNotifyEventHandler;
                    _sprSchITR2FA2.MouseDown += mouseEventHandler;
                    _sprSchITR2FA2.Leave += eventHandler;
                    _sprSchITR2FA2.Enter += eventHandler1;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1 {
			get { return _sprSchITR2FA2_Sheet1; }
			set { _sprSchITR2FA2_Sheet1 = value; }
		}
		
		Label _Label440;
		internal virtual Label Label440 {
			get { return _Label440; }
			set { _Label440 = value; }
		}
		
		Label _Label441;
		internal virtual Label Label441 {
			get { return _Label441; }
			set { _Label441 = value; }
		}
		
		Label _Label442;
		internal virtual Label Label442 {
			get { return _Label442; }
			set { _Label442 = value; }
		}
		
		TabPage _TabPage32;
		internal virtual TabPage TabPage32 {
			get { return _TabPage32; }
			set { _TabPage32 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprIndPL;
		internal virtual FarPoint.Win.Spread.FpSpread sprIndPL {
			get { return _sprIndPL; }
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprIndPL_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprIndPL_Change;
                if (_sprIndPL != null)
                {
                    _sprIndPL.ButtonClicked -= editorNotifyEventHandler;
                    _sprIndPL.Change -= changeEventHandler;
                }

                _sprIndPL = value;
                if (_sprIndPL != null)
                {
                    _sprIndPL.ButtonClicked += editorNotifyEventHandler;
                    _sprIndPL.Change += changeEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprIndPL_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprIndPL_Sheet1 {
			get { return _sprIndPL_Sheet1; }
			set { _sprIndPL_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprManu_Ac_Ind;
		internal virtual FarPoint.Win.Spread.FpSpread sprManu_Ac_Ind {
			get { return _sprManu_Ac_Ind; }
			set {
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprManu_Ac_Ind_Change;
                if (_sprManu_Ac_Ind != null)
                {
                    _sprManu_Ac_Ind.Change -= changeEventHandler;
                }

                _sprManu_Ac_Ind = value;
                if (_sprManu_Ac_Ind != null)
                {
                    _sprManu_Ac_Ind.Change += changeEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprManu_Ac_Ind_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprManu_Ac_Ind_Sheet1 {
			get { return _sprManu_Ac_Ind_Sheet1; }
			set { _sprManu_Ac_Ind_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _spr_Trading_Ind;
		internal virtual FarPoint.Win.Spread.FpSpread spr_Trading_Ind {
			get { return _spr_Trading_Ind; }
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = spr_Trading_Ind_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = spr_Trading_Ind_Change;
                if (_spr_Trading_Ind != null)
                {
                    _spr_Trading_Ind.ButtonClicked -= editorNotifyEventHandler;
                    _spr_Trading_Ind.Change -= changeEventHandler;
                }

                _spr_Trading_Ind = value;
                if (_spr_Trading_Ind != null)
                {
                    _spr_Trading_Ind.ButtonClicked += editorNotifyEventHandler;
                    _spr_Trading_Ind.Change += changeEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _spr_Trading_Ind_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView spr_Trading_Ind_Sheet1 {
			get { return _spr_Trading_Ind_Sheet1; }
			set { _spr_Trading_Ind_Sheet1 = value; }
		}
		
		Label _Label443;
		internal virtual Label Label443 {
			get { return _Label443; }
			set { _Label443 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprFrnCompImmediatePrntCompDtls;
		internal virtual FarPoint.Win.Spread.FpSpread sprFrnCompImmediatePrntCompDtls {
			get { return _sprFrnCompImmediatePrntCompDtls; }
			set {
				MouseEventHandler mouseEventHandler = sprFrnCompImmediatePrntCompDtls_MouseDown;
				EventHandler eventHandler = sprFrnCompImmediatePrntCompDtls_Leave;
				EventHandler eventHandler1 = sprFrnCompImmediatePrntCompDtls_Enter;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprFrnCompImmediatePrntCompDtls_Advance;
                if (_sprFrnCompImmediatePrntCompDtls != null)
                {
                    _sprFrnCompImmediatePrntCompDtls.MouseDown -= mouseEventHandler;
                    _sprFrnCompImmediatePrntCompDtls.Leave -= eventHandler;
                    _sprFrnCompImmediatePrntCompDtls.Enter -= eventHandler1;
                    _sprFrnCompImmediatePrntCompDtls.Advance -= advanceEventHandler;
                }

                _sprFrnCompImmediatePrntCompDtls = value;
                if (_sprFrnCompImmediatePrntCompDtls != null)
                {
                    _sprFrnCompImmediatePrntCompDtls.MouseDown += mouseEventHandler;
                    _sprFrnCompImmediatePrntCompDtls.Leave += eventHandler;
                    _sprFrnCompImmediatePrntCompDtls.Enter += eventHandler1;
                    _sprFrnCompImmediatePrntCompDtls.Advance += advanceEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprFrnCompImmediatePrntCompDtls_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprFrnCompImmediatePrntCompDtls_Sheet1 {
			get { return _sprFrnCompImmediatePrntCompDtls_Sheet1; }
			set { _sprFrnCompImmediatePrntCompDtls_Sheet1 = value; }
		}
		
		FarPoint.Win.Spread.FpSpread _sprFrnCompUltimatePrntCompDtls;
		internal virtual FarPoint.Win.Spread.FpSpread sprFrnCompUltimatePrntCompDtls {
			get { return _sprFrnCompUltimatePrntCompDtls; }
			set {
				MouseEventHandler mouseEventHandler = sprFrnCompUltimatePrntCompDtls_MouseDown;
				EventHandler eventHandler = sprFrnCompUltimatePrntCompDtls_Leave;
				EventHandler eventHandler1 = sprFrnCompUltimatePrntCompDtls_Enter;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprFrnCompUltimatePrntCompDtls_Advance;
                if (_sprFrnCompUltimatePrntCompDtls != null)
                {
                    _sprFrnCompUltimatePrntCompDtls.MouseDown -= mouseEventHandler;
                    _sprFrnCompUltimatePrntCompDtls.Leave -= eventHandler;
                    _sprFrnCompUltimatePrntCompDtls.Enter -= eventHandler1;
                    _sprFrnCompUltimatePrntCompDtls.Advance -= advanceEventHandler;
                }

                _sprFrnCompUltimatePrntCompDtls = value;
                if (_sprFrnCompUltimatePrntCompDtls != null)
                {
                    _sprFrnCompUltimatePrntCompDtls.MouseDown += mouseEventHandler;
                    _sprFrnCompUltimatePrntCompDtls.Leave += eventHandler;
                    _sprFrnCompUltimatePrntCompDtls.Enter += eventHandler1;
                    _sprFrnCompUltimatePrntCompDtls.Advance += advanceEventHandler;
                }
            }
		}
		
		FarPoint.Win.Spread.SheetView _sprFrnCompUltimatePrntCompDtls_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprFrnCompUltimatePrntCompDtls_Sheet1 {
			get { return _sprFrnCompUltimatePrntCompDtls_Sheet1; }
			set { _sprFrnCompUltimatePrntCompDtls_Sheet1 = value; }
		}
		
		Label _Label444;
		internal virtual Label Label444 {
			get { return _Label444; }
			set { _Label444 = value; }
		}
		
		GroupBox _grbBSDetail;
		internal virtual GroupBox grbBSDetail {
			get { return _grbBSDetail; }
			set { _grbBSDetail = value; }
		}
		
		Button _btnSave;
		internal virtual Button btnSave {
			get { return _btnSave; }
			set {
				EventHandler eventHandler = btnSave_Click;
                if (_btnSave != null)
                {
                    _btnSave.Click -= eventHandler;
                }

                _btnSave = value;
                if (_btnSave != null)
                {
                    _btnSave.Click += eventHandler;
                }
            }
		}
	}
}
