using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_24 : System.Windows.Forms.Form
	{
		#region Windows Form Designer generated code
		private Label _Label286;
		internal virtual Label Label286
		{
			get { return _Label286; }
			set { _Label286 = value; }
		}
		private Label _Label30;
		internal virtual Label Label30
		{
			get { return _Label30; }
			set { _Label30 = value; }
		}
		private Label _Label289;
		internal virtual Label Label289
		{
			get { return _Label289; }
			set { _Label289 = value; }
		}
		private Label _Label282;
		internal virtual Label Label282
		{
			get { return _Label282; }
			set { _Label282 = value; }
		}
		private Label _Label281;
		internal virtual Label Label281
		{
			get { return _Label281; }
			set { _Label281 = value; }
		}
		private Label _Label280;
		internal virtual Label Label280
		{
			get { return _Label280; }
			set { _Label280 = value; }
		}
		private Label _Label279;
		internal virtual Label Label279
		{
			get { return _Label279; }
			set { _Label279 = value; }
		}
		private Label _Label284;
		internal virtual Label Label284
		{
			get { return _Label284; }
			set { _Label284 = value; }
		}
		private Label _Label283;
		internal virtual Label Label283
		{
			get { return _Label283; }
			set { _Label283 = value; }
		}
		private Label _lblDITLogin;
		internal virtual Label lblDITLogin
		{
			get { return _lblDITLogin; }
			set
			{
				EventHandler Handler = lblDITLogin_Click;
				if (_lblDITLogin != null)
				{
					_lblDITLogin.Click -= Handler;
				}
				_lblDITLogin = value;
				if (_lblDITLogin != null)
				{
					_lblDITLogin.Click += Handler;
				}
			}
		}
		private TextBox _txtBP115BBF;
		internal virtual TextBox txtBP115BBF
		{
			get { return _txtBP115BBF; }
			set
			{
				EventHandler Handler = txtPGFromBusiness_TextChanged;
				if (_txtBP115BBF != null)
				{
					_txtBP115BBF.TextChanged -= Handler;
				}
				_txtBP115BBF = value;
				if (_txtBP115BBF != null)
				{
					_txtBP115BBF.TextChanged += Handler;
				}
			}
		}
		private Label _Label177;
		internal virtual Label Label177
		{
			get { return _Label177; }
			set { _Label177 = value; }
		}
		private Label _Label295;
		internal virtual Label Label295
		{
			get { return _Label295; }
			set { _Label295 = value; }
		}
		private Label _Label293;
		internal virtual Label Label293
		{
			get { return _Label293; }
			set { _Label293 = value; }
		}
		private TextBox _txtTotSurcharge;
		internal virtual TextBox txtTotSurcharge
		{
			get { return _txtTotSurcharge; }
			set
			{
				EventHandler Handler = txtTaxPybleOnRebate_TextChanged;
				if (_txtTotSurcharge != null)
				{
					_txtTotSurcharge.TextChanged -= Handler;
				}
				_txtTotSurcharge = value;
				if (_txtTotSurcharge != null)
				{
					_txtTotSurcharge.TextChanged += Handler;
				}
			}
		}
		private TextBox _txtSurcharge25per;
		internal virtual TextBox txtSurcharge25per
		{
			get { return _txtSurcharge25per; }
			set
			{
				EventHandler Handler = txtSurcharge25per_TextChanged;
				if (_txtSurcharge25per != null)
				{
					_txtSurcharge25per.TextChanged -= Handler;
				}
				_txtSurcharge25per = value;
				if (_txtSurcharge25per != null)
				{
					_txtSurcharge25per.TextChanged += Handler;
				}
			}
		}
		TextBox _txtScheduleAL;
		internal virtual TextBox txtScheduleAL
		{
			get { return _txtScheduleAL; }
			set { _txtScheduleAL = value; }
		}
		private Label _Label298;
		internal virtual Label Label298
		{
			get { return _Label298; }
			set { _Label298 = value; }
		}
		private FarPoint.Win.Spread.FpSpread _sprImmovableAsset;
		internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
		{
			get { return _sprImmovableAsset; }
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler Handler = sprImmovableAsset_Advance;
                System.Windows.Forms.MouseEventHandler Handler2 = sprImmovableAsset_MouseDown;
                EventHandler Handler3 = sprImmovableAsset_Enter;
                EventHandler Handler4 = sprImmovableAsset_Leave;
                if ((_sprImmovableAsset != null))
                {
					_sprImmovableAsset.Advance -= Handler;
                    _sprImmovableAsset.MouseDown -= Handler2;
                    _sprImmovableAsset.Enter -= Handler3;
                    _sprImmovableAsset.Leave -= Handler4;
                }
				_sprImmovableAsset = value;
                if ((_sprImmovableAsset != null))
                {
					_sprImmovableAsset.Advance += Handler;
                    _sprImmovableAsset.MouseDown += Handler2;
                    _sprImmovableAsset.Enter += Handler3;
                    _sprImmovableAsset.Leave += Handler4;
                }
			}
		}
		private FarPoint.Win.Spread.SheetView _sprImmovableAsset_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
		{
			get { return _sprImmovableAsset_Sheet1; }
			set { _sprImmovableAsset_Sheet1 = value; }
		}
		private Label _Label299;
		internal virtual Label Label299
		{
			get { return _Label299; }
			set { _Label299 = value; }
		}
		private FarPoint.Win.Spread.FpSpread _sprAOPDetails;
		internal virtual FarPoint.Win.Spread.FpSpread sprAOPDetails
		{
			get { return _sprAOPDetails; }
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler Handler = sprAOPDetails_Advance;
                System.Windows.Forms.MouseEventHandler Handler2 = sprAOPDetails_MouseDown;
                EventHandler Handler3 = sprAOPDetails_Enter;
                EventHandler Handler4 = sprAOPDetails_Leave;
                if ((_sprAOPDetails != null))
                {
					_sprAOPDetails.Advance -= Handler;
                    _sprAOPDetails.MouseDown -= Handler2;
                    _sprAOPDetails.Enter -= Handler3;
                    _sprAOPDetails.Leave -= Handler4;
                }
				_sprAOPDetails = value;
                if ((_sprAOPDetails != null))
                {
					_sprAOPDetails.Advance += Handler;
                    _sprAOPDetails.MouseDown += Handler2;
                    _sprAOPDetails.Enter += Handler3;
                    _sprAOPDetails.Leave += Handler4;
                }
			}
		}
		private FarPoint.Win.Spread.SheetView _sprAOPDetails_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprAOPDetails_Sheet1
		{
			get { return _sprAOPDetails_Sheet1; }
			set { _sprAOPDetails_Sheet1 = value; }
		}
		private FarPoint.Win.Spread.FpSpread _sprSchAlMobable;
		internal virtual FarPoint.Win.Spread.FpSpread sprSchAlMobable
		{
			get { return _sprSchAlMobable; }
			set { _sprSchAlMobable = value; }
		}
		private FarPoint.Win.Spread.SheetView _sprSchAlMobable_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchAlMobable_Sheet1
		{
			get { return _sprSchAlMobable_Sheet1; }
			set { _sprSchAlMobable_Sheet1 = value; }
		}
		private TextBox _txtAuditFirmRegNo;
		internal virtual TextBox txtAuditFirmRegNo
		{
			get { return _txtAuditFirmRegNo; }
			set { _txtAuditFirmRegNo = value; }
		}
		private Label _Label301;
		internal virtual Label Label301
		{
			get { return _Label301; }
			set { _Label301 = value; }
		}
		private FarPoint.Win.Spread.FpSpread _sprBankForeign;
		internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
		{
			get { return _sprBankForeign; }
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler Handler = sprBankForeign_Advance;
                System.Windows.Forms.MouseEventHandler Handler2 = sprBankForeign_MouseDown;
                if ((_sprBankForeign != null))
                {
					_sprBankForeign.Advance -= Handler;
                    _sprBankForeign.MouseDown -= Handler2;
                }
				_sprBankForeign = value;
                if ((_sprBankForeign != null))
                {
					_sprBankForeign.Advance += Handler;
                    _sprBankForeign.MouseDown += Handler2;
                }
			}
		}
		private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
		{
			get { return _sprBankForeign_Sheet1; }
			set { _sprBankForeign_Sheet1 = value; }
		}
		private Label _Label256;
		internal virtual Label Label256
		{
			get { return _Label256; }
			set { _Label256 = value; }
		}
		private MaskedTextBox _msk92E;
		internal virtual MaskedTextBox msk92E
		{
			get { return _msk92E; }
			set { _msk92E = value; }
		}
		private CheckBox _chk92E;
		internal virtual CheckBox chk92E
		{
			get { return _chk92E; }
			set { _chk92E = value; }
		}
		private PictureBox _picFin;
		internal virtual PictureBox picFin
		{
			get { return _picFin; }
			set
			{
				EventHandler Handler = picFin_Click;
				if (_picFin != null)
				{
					_picFin.Click -= Handler;
				}
				_picFin = value;
				if (_picFin != null)
				{
					_picFin.Click += Handler;
				}
			}
		}
		private TextBox _txtInt234F;
		internal virtual TextBox txtInt234F
		{
			get { return _txtInt234F; }
			set
			{
				EventHandler Handler = txtInt234A_TextChanged;
				if (_txtInt234F != null)
				{
					_txtInt234F.TextChanged -= Handler;
				}
				_txtInt234F = value;
				if (_txtInt234F != null)
				{
					_txtInt234F.TextChanged += Handler;
				}
			}
		}
		private Label _Label305;
		internal virtual Label Label305
		{
			get { return _Label305; }
			set { _Label305 = value; }
		}
		private Label _Label110;
		internal virtual Label Label110
		{
			get { return _Label110; }
			set { _Label110 = value; }
		}
		private TextBox _txtOSDed59;
		internal virtual TextBox txtOSDed59
		{
			get { return _txtOSDed59; }
			set
			{
				EventHandler Handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed59 != null)
				{
					_txtOSDed59.TextChanged -= Handler;
				}
				_txtOSDed59 = value;
				if (_txtOSDed59 != null)
				{
					_txtOSDed59.TextChanged += Handler;
				}
			}
		}
		private TextBox _txtOSDed58;
		internal virtual TextBox txtOSDed58
		{
			get { return _txtOSDed58; }
			set
			{
				EventHandler Handler = txtOtherGrossIncome_TextChanged;
				if (_txtOSDed58 != null)
				{
					_txtOSDed58.TextChanged -= Handler;
				}
				_txtOSDed58 = value;
				if (_txtOSDed58 != null)
				{
					_txtOSDed58.TextChanged += Handler;
				}
			}
		}
		private Label _Label307;
		internal virtual Label Label307
		{
			get { return _Label307; }
			set { _Label307 = value; }
		}
		private Label _Label308;
		internal virtual Label Label308
		{
			get { return _Label308; }
			set { _Label308 = value; }
		}
		private TextBox _txtOSDed59RaceHor;
		internal virtual TextBox txtOSDed59RaceHor
		{
			get { return _txtOSDed59RaceHor; }
			set
			{
				EventHandler Handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed59RaceHor != null)
				{
					_txtOSDed59RaceHor.TextChanged -= Handler;
				}
				_txtOSDed59RaceHor = value;
				if (_txtOSDed59RaceHor != null)
				{
					_txtOSDed59RaceHor.TextChanged += Handler;
				}
			}
		}
		private TextBox _txtOSDed58RaceHor;
		internal virtual TextBox txtOSDed58RaceHor
		{
			get { return _txtOSDed58RaceHor; }
			set
			{
				EventHandler Handler = txtReceiptRaceHorse_TextChanged;
				if (_txtOSDed58RaceHor != null)
				{
					_txtOSDed58RaceHor.TextChanged -= Handler;
				}
				_txtOSDed58RaceHor = value;
				if (_txtOSDed58RaceHor != null)
				{
					_txtOSDed58RaceHor.TextChanged += Handler;
				}
			}
		}
		private Label _Label309;
		internal virtual Label Label309
		{
			get { return _Label309; }
			set { _Label309 = value; }
		}
		private Label _Label310;
		internal virtual Label Label310
		{
			get { return _Label310; }
			set { _Label310 = value; }
		}
		private Label _Label311;
		internal virtual Label Label311
		{
			get { return _Label311; }
			set { _Label311 = value; }
		}
		private TextBox _txtSchICDSTotalNegative;
		internal virtual TextBox txtSchICDSTotalNegative
		{
			get { return _txtSchICDSTotalNegative; }
			set { _txtSchICDSTotalNegative = value; }
		}
		private Button _btnBussMaster;
		internal virtual Button btnBussMaster
		{
			get { return _btnBussMaster; }
			set
			{
				EventHandler Handler = btnBussMaster_Click;
				if (_btnBussMaster != null)
				{
					_btnBussMaster.Click -= Handler;
				}
				_btnBussMaster = value;
				if (_btnBussMaster != null)
				{
					_btnBussMaster.Click += Handler;
				}
			}
		}
		private TextBox _txtSTCGDTAARate;
		internal virtual TextBox txtSTCGDTAARate
		{
			get { return _txtSTCGDTAARate; }
			set { _txtSTCGDTAARate = value; }
		}
        private Label _Label312;
		internal virtual Label Label312
		{
			get { return _Label312; }
			set { _Label312 = value; }
		}
		private Label _Label313;
		internal virtual Label Label313
		{
			get { return _Label313; }
			set { _Label313 = value; }
		}
		private TextBox _txtLTCGDTAARate;
		internal virtual TextBox txtLTCGDTAARate
		{
			get { return _txtLTCGDTAARate; }
			set { _txtLTCGDTAARate = value; }
		}
		private FarPoint.Win.Spread.FpSpread _sprOtherAllowanceDetails;
		internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
		{
			get { return _sprOtherAllowanceDetails; }
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler Handler = sprOtherAllowanceDetails_Change;
                System.Windows.Forms.MouseEventHandler Handler2 = sprOtherAllowanceDetails_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler Handler3 = sprOtherAllowanceDetails_Advance;
                if ((_sprOtherAllowanceDetails != null))
                {
					_sprOtherAllowanceDetails.Change -= Handler;
                    _sprOtherAllowanceDetails.MouseDown -= Handler2;
                    _sprOtherAllowanceDetails.Advance -= Handler3;
                }
				_sprOtherAllowanceDetails = value;
                if ((_sprOtherAllowanceDetails != null))
                {
					_sprOtherAllowanceDetails.Change += Handler;
                    _sprOtherAllowanceDetails.MouseDown += Handler2;
                    _sprOtherAllowanceDetails.Advance += Handler3;
                }
			}
		}
		private FarPoint.Win.Spread.SheetView _sprOtherAllowanceDetails_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
		{
			get { return _sprOtherAllowanceDetails_Sheet1; }
			set { _sprOtherAllowanceDetails_Sheet1 = value; }
		}
		private TextBox _txtTotalSTCGDTAA;
		internal virtual TextBox txtTotalSTCGDTAA
		{
			get { return _txtTotalSTCGDTAA; }
			set { _txtTotalSTCGDTAA = value; }
		}
		private Label _Label314;
		internal virtual Label Label314
		{
			get { return _Label314; }
			set { _Label314 = value; }
		}
		private TextBox _txtSTCGSpecialRateIndiaDTAA;
		internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
		{
			get { return _txtSTCGSpecialRateIndiaDTAA; }
			set
			{
				EventHandler Handler = txtSTCGSpecialRateIndiaDTAA_TextChanged;
				if (_txtSTCGSpecialRateIndiaDTAA != null)
				{
					_txtSTCGSpecialRateIndiaDTAA.TextChanged -= Handler;
				}
				_txtSTCGSpecialRateIndiaDTAA = value;
				if (_txtSTCGSpecialRateIndiaDTAA != null)
				{
					_txtSTCGSpecialRateIndiaDTAA.TextChanged += Handler;
				}
			}
		}
		#endregion
	}
}
