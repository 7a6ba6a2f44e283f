using System;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6_25 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label368")]
		private global::System.Windows.Forms.Label _Label368;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label367")]
		private global::System.Windows.Forms.Label _Label367;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label370")]
		private global::System.Windows.Forms.Label _Label370;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label371")]
		private global::System.Windows.Forms.Label _Label371;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label372")]
		private global::System.Windows.Forms.Label _Label372;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboUnderLiquidation")]
		private global::System.Windows.Forms.ComboBox _cboUnderLiquidation;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboIsIfsc")]
		private global::System.Windows.Forms.ComboBox _cboIsIfsc;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboRegistratedLaw")]
		private global::System.Windows.Forms.ComboBox _cboRegistratedLaw;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cbo90A1")]
		private global::System.Windows.Forms.ComboBox _cbo90A1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboTurnOver")]
		private global::System.Windows.Forms.ComboBox _cboTurnOver;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cbo115BA")]
		private global::System.Windows.Forms.ComboBox _cbo115BA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label373")]
		private global::System.Windows.Forms.Label _Label373;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAuditFirmRegNo")]
		private global::System.Windows.Forms.TextBox _txtAuditFirmRegNo;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOL")]
		private global::FarPoint.Win.Spread.FpSpread _sprOL;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOL_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOL_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label374")]
		private global::System.Windows.Forms.Label _Label374;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSur25")]
		private global::System.Windows.Forms.TextBox _txtSur25;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label376")]
		private global::System.Windows.Forms.Label _Label376;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSur")]
		private global::System.Windows.Forms.TextBox _txtTotalSur;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("msk92E")]
		private global::System.Windows.Forms.MaskedTextBox _msk92E;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("chk92E")]
		private global::System.Windows.Forms.CheckBox _chk92E;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label381")]
		private global::System.Windows.Forms.Label _Label381;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprBankForeign")]
		private global::FarPoint.Win.Spread.FpSpread _sprBankForeign;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprBankForeign_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtZipCode")]
		private global::System.Windows.Forms.TextBox _txtZipCode;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label382")]
		private global::System.Windows.Forms.Label _Label382;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("picFin")]
		private global::System.Windows.Forms.PictureBox _picFin;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label383")]
		private global::System.Windows.Forms.Label _Label383;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboIAS")]
		private global::System.Windows.Forms.ComboBox _cboIAS;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtCountryCodeMobileNo2")]
		private global::System.Windows.Forms.TextBox _txtCountryCodeMobileNo2;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtCountryCodeMobileNo1")]
		private global::System.Windows.Forms.TextBox _txtCountryCodeMobileNo1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOwnership")]
		private global::FarPoint.Win.Spread.FpSpread _sprOwnership;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprOwnership_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOwnership_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label384")]
		private global::System.Windows.Forms.Label _Label384;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label418")]
		private global::System.Windows.Forms.Label _Label418;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234F")]
		private global::System.Windows.Forms.TextBox _txtInt234F;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234C")]
		private global::System.Windows.Forms.TextBox _txtInt234C;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234B")]
		private global::System.Windows.Forms.TextBox _txtInt234B;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234A")]
		private global::System.Windows.Forms.TextBox _txtInt234A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label424")]
		private global::System.Windows.Forms.Label _Label424;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label425")]
		private global::System.Windows.Forms.Label _Label425;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label691")]
		private global::System.Windows.Forms.Label _Label691;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDPM")]
		private global::FarPoint.Win.Spread.FpSpread _sprDPM;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDPM_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprDPM_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDOA")]
		private global::FarPoint.Win.Spread.FpSpread _sprDOA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDOA_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprDOA_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDCG")]
		private global::FarPoint.Win.Spread.FpSpread _sprDCG;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDCG_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprDCG_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDEP")]
		private global::FarPoint.Win.Spread.FpSpread _sprDEP;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprDEP_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprDEP_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSTCGDTAA")]
		private global::System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label101")]
		private global::System.Windows.Forms.Label _Label101;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGSpecialRateIndiaDTAA")]
		private global::System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGNotChargeableToTaxDTAA")]
		private global::System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label272")]
		private global::System.Windows.Forms.Label _Label272;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label273")]
		private global::System.Windows.Forms.Label _Label273;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Panel5")]
		private global::System.Windows.Forms.Panel _Panel5;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Button2")]
		private global::System.Windows.Forms.Button _Button2;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("FpSpread6")]
		private global::FarPoint.Win.Spread.FpSpread _FpSpread6;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("SheetView7")]
		private global::FarPoint.Win.Spread.SheetView _SheetView7;

		internal virtual global::System.Windows.Forms.Label Label368
		{
			get
			{
				return this._Label368;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label368 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label367
		{
			get
			{
				return this._Label367;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label367 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label370
		{
			get
			{
				return this._Label370;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label370 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label371
		{
			get
			{
				return this._Label371;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label371 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label372
		{
			get
			{
				return this._Label372;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label372 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboUnderLiquidation
		{
			get
			{
				return this._cboUnderLiquidation;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboUnderLiquidation = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboIsIfsc
		{
			get
			{
				return this._cboIsIfsc;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboIsIfsc = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboRegistratedLaw
		{
			get
			{
				return this._cboRegistratedLaw;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboRegistratedLaw = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cbo90A1
		{
			get
			{
				return this._cbo90A1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cbo90A1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboTurnOver
		{
			get
			{
				return this._cboTurnOver;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboTurnOver = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cbo115BA
		{
			get
			{
				return this._cbo115BA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.cbo115BA_TextChanged;
				EventHandler value3 = this.cbo115BA_SelectedIndexChanged;
				global::System.Windows.Forms.ComboBox cbo115BA = this._cbo115BA;
				if (cbo115BA != null)
				{
					cbo115BA.TextChanged -= value2;
					cbo115BA.SelectedIndexChanged -= value3;
				}
				this._cbo115BA = value;
				cbo115BA = this._cbo115BA;
				if (cbo115BA != null)
				{
					cbo115BA.TextChanged += value2;
					cbo115BA.SelectedIndexChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label373
		{
			get
			{
				return this._Label373;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label373 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAuditFirmRegNo
		{
			get
			{
				return this._txtAuditFirmRegNo;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtAuditFirmRegNo = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOL
		{
			get
			{
				return this._sprOL;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = this.sprOL_ButtonClicked;
				global::FarPoint.Win.Spread.ChangeEventHandler value3 = this.sprOL_Change;
				global::FarPoint.Win.Spread.FpSpread sprOL = this._sprOL;
				if (sprOL != null)
				{
					sprOL.ButtonClicked -= value2;
					sprOL.Change -= value3;
				}
				this._sprOL = value;
				sprOL = this._sprOL;
				if (sprOL != null)
				{
					sprOL.ButtonClicked += value2;
					sprOL.Change += value3;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprOL_Sheet1
		{
			get
			{
				return this._sprOL_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprOL_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label374
		{
			get
			{
				return this._Label374;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label374 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSur25
		{
			get
			{
				return this._txtSur25;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtSurcharge_TextChanged;
				global::System.Windows.Forms.TextBox txtSur = this._txtSur25;
				if (txtSur != null)
				{
					txtSur.TextChanged -= value2;
				}
				this._txtSur25 = value;
				txtSur = this._txtSur25;
				if (txtSur != null)
				{
					txtSur.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label376
		{
			get
			{
				return this._Label376;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label376 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalSur
		{
			get
			{
				return this._txtTotalSur;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalSur = value;
			}
		}

		internal virtual global::System.Windows.Forms.MaskedTextBox msk92E
		{
			get
			{
				return this._msk92E;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._msk92E = value;
			}
		}

		internal virtual global::System.Windows.Forms.CheckBox chk92E
		{
			get
			{
				return this._chk92E;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._chk92E = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label381
		{
			get
			{
				return this._Label381;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label381 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprBankForeign
		{
			get
			{
				return this._sprBankForeign;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.Windows.Forms.MouseEventHandler value2 = this.sprBankForeign_MouseDown;
				global::FarPoint.Win.Spread.FpSpread sprBankForeign = this._sprBankForeign;
				if (sprBankForeign != null)
				{
					sprBankForeign.MouseDown -= value2;
				}
				this._sprBankForeign = value;
				sprBankForeign = this._sprBankForeign;
				if (sprBankForeign != null)
				{
					sprBankForeign.MouseDown += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
		{
			get
			{
				return this._sprBankForeign_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprBankForeign_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtZipCode
		{
			get
			{
				return this._txtZipCode;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtZipCode = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label382
		{
			get
			{
				return this._Label382;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label382 = value;
			}
		}

		internal virtual global::System.Windows.Forms.PictureBox picFin
		{
			get
			{
				return this._picFin;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.picFin_Click;
				global::System.Windows.Forms.PictureBox picFin = this._picFin;
				if (picFin != null)
				{
					picFin.Click -= value2;
				}
				this._picFin = value;
				picFin = this._picFin;
				if (picFin != null)
				{
					picFin.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label383
		{
			get
			{
				return this._Label383;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label383 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboIAS
		{
			get
			{
				return this._cboIAS;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._cboIAS = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCountryCodeMobileNo2
		{
			get
			{
				return this._txtCountryCodeMobileNo2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtCountryCodeMobileNo2 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCountryCodeMobileNo1
		{
			get
			{
				return this._txtCountryCodeMobileNo1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtCountryCodeMobileNo1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOwnership
		{
			get
			{
				return this._sprOwnership;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprOwnership_Advance;
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value3 = this.sprOwnership_ComboCloseUp;
				global::System.Windows.Forms.MouseEventHandler value4 = this.sprOwnership_MouseDown;
				EventHandler value5 = this.sprOwnership_Leave;
				EventHandler value6 = this.sprOwnership_Enter;
				global::FarPoint.Win.Spread.FpSpread sprOwnership = this._sprOwnership;
				if (sprOwnership != null)
				{
					sprOwnership.Advance -= value2;
					sprOwnership.ComboCloseUp -= value3;
					sprOwnership.MouseDown -= value4;
					sprOwnership.Leave -= value5;
					sprOwnership.Enter -= value6;
				}
				this._sprOwnership = value;
				sprOwnership = this._sprOwnership;
				if (sprOwnership != null)
				{
					sprOwnership.Advance += value2;
					sprOwnership.ComboCloseUp += value3;
					sprOwnership.MouseDown += value4;
					sprOwnership.Leave += value5;
					sprOwnership.Enter += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprOwnership_Sheet1
		{
			get
			{
				return this._sprOwnership_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprOwnership_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label384
		{
			get
			{
				return this._Label384;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label384 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label418
		{
			get
			{
				return this._Label418;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label418 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInt234F
		{
			get
			{
				return this._txtInt234F;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInt234A_TextChanged;
				global::System.Windows.Forms.TextBox txtInt234F = this._txtInt234F;
				if (txtInt234F != null)
				{
					txtInt234F.TextChanged -= value2;
				}
				this._txtInt234F = value;
				txtInt234F = this._txtInt234F;
				if (txtInt234F != null)
				{
					txtInt234F.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInt234C
		{
			get
			{
				return this._txtInt234C;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInt234A_TextChanged;
				global::System.Windows.Forms.TextBox txtInt234C = this._txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged -= value2;
				}
				this._txtInt234C = value;
				txtInt234C = this._txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInt234B
		{
			get
			{
				return this._txtInt234B;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInt234A_TextChanged;
				global::System.Windows.Forms.TextBox txtInt234B = this._txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged -= value2;
				}
				this._txtInt234B = value;
				txtInt234B = this._txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtInt234A
		{
			get
			{
				return this._txtInt234A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtInt234A_TextChanged;
				global::System.Windows.Forms.TextBox txtInt234A = this._txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged -= value2;
				}
				this._txtInt234A = value;
				txtInt234A = this._txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label424
		{
			get
			{
				return this._Label424;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label424 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label425
		{
			get
			{
				return this._Label425;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label425 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label691
		{
			get
			{
				return this._Label691;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label691 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprDPM
		{
			get
			{
				return this._sprDPM;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprDPM_Change;
				global::FarPoint.Win.Spread.FpSpread sprDPM = this._sprDPM;
				if (sprDPM != null)
				{
					sprDPM.Change -= value2;
				}
				this._sprDPM = value;
				sprDPM = this._sprDPM;
				if (sprDPM != null)
				{
					sprDPM.Change += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprDPM_Sheet1
		{
			get
			{
				return this._sprDPM_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprDPM_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprDOA
		{
			get
			{
				return this._sprDOA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprDOA_Change;
				global::FarPoint.Win.Spread.FpSpread sprDOA = this._sprDOA;
				if (sprDOA != null)
				{
					sprDOA.Change -= value2;
				}
				this._sprDOA = value;
				sprDOA = this._sprDOA;
				if (sprDOA != null)
				{
					sprDOA.Change += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprDOA_Sheet1
		{
			get
			{
				return this._sprDOA_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprDOA_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprDCG
		{
			get
			{
				return this._sprDCG;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprDCG_Change;
				global::FarPoint.Win.Spread.FpSpread sprDCG = this._sprDCG;
				if (sprDCG != null)
				{
					sprDCG.Change -= value2;
				}
				this._sprDCG = value;
				sprDCG = this._sprDCG;
				if (sprDCG != null)
				{
					sprDCG.Change += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprDCG_Sheet1
		{
			get
			{
				return this._sprDCG_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprDCG_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprDEP
		{
			get
			{
				return this._sprDEP;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = this.sprDEP_Change;
				global::FarPoint.Win.Spread.FpSpread sprDEP = this._sprDEP;
				if (sprDEP != null)
				{
					sprDEP.Change -= value2;
				}
				this._sprDEP = value;
				sprDEP = this._sprDEP;
				if (sprDEP != null)
				{
					sprDEP.Change += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprDEP_Sheet1
		{
			get
			{
				return this._sprDEP_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._sprDEP_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalSTCGDTAA
		{
			get
			{
				return this._txtTotalSTCGDTAA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalSTCGDTAA = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label101
		{
			get
			{
				return this._Label101;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label101 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
		{
			get
			{
				return this._txtSTCGSpecialRateIndiaDTAA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtSTCGSpecialRateIndiaDTAA = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
		{
			get
			{
				return this._txtSTCGNotChargeableToTaxDTAA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._txtSTCGNotChargeableToTaxDTAA = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label272
		{
			get
			{
				return this._Label272;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label272 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label273
		{
			get
			{
				return this._Label273;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Label273 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Panel Panel5
		{
			get
			{
				return this._Panel5;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Panel5 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button Button2
		{
			get
			{
				return this._Button2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._Button2 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread6
		{
			get
			{
				return this._FpSpread6;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._FpSpread6 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView SheetView7
		{
			get
			{
				return this._SheetView7;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this._SheetView7 = value;
			}
		}
	}
}
