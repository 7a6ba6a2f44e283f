using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR2_25 : Form
{
	internal virtual Label Label273
	{
		get
		{
			return _Label273;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label273 = value;
		}
	}

	internal virtual Label Label274
	{
		get
		{
			return _Label274;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label274 = value;
		}
	}

	internal virtual Label Label275
	{
		get
		{
			return _Label275;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label275 = value;
		}
	}

	internal virtual Label Label276
	{
		get
		{
			return _Label276;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label276 = value;
		}
	}

	internal virtual Label Label277
	{
		get
		{
			return _Label277;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label277 = value;
		}
	}

	internal virtual Label Label278
	{
		get
		{
			return _Label278;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label278 = value;
		}
	}

	internal virtual Label Label283
	{
		get
		{
			return _Label283;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label283 = value;
		}
	}

	internal virtual Label Label288
	{
		get
		{
			return _Label288;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label288 = value;
		}
	}

	internal virtual Label Label290
	{
		get
		{
			return _Label290;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label290 = value;
		}
	}

	internal virtual Label Label291
	{
		get
		{
			return _Label291;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label291 = value;
		}
	}

	internal virtual Label Label292
	{
		get
		{
			return _Label292;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label292 = value;
		}
	}

	internal virtual TextBox txtScheduleAL
	{
		get
		{
			return _txtScheduleAL;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtScheduleAL = value;
		}
	}

	internal virtual Label Label296
	{
		get
		{
			return _Label296;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label296 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
	{
		get
		{
			return _sprImmovableAsset;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = sprImmovableAsset_Enter;
			EventHandler value3 = sprImmovableAsset_Leave;
			FarPoint.Win.Spread.AdvanceEventHandler value4 = sprImmovableAsset_Advance;
			MouseEventHandler value5 = sprImmovableAsset_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprImmovableAsset;
			if (fpSpread != null)
			{
				((Control)(object)fpSpread).Enter -= value2;
				((Control)(object)fpSpread).Leave -= value3;
				fpSpread.Advance -= value4;
				((Control)(object)fpSpread).MouseDown -= value5;
			}
			_sprImmovableAsset = value;
			fpSpread = _sprImmovableAsset;
			if (fpSpread != null)
			{
				((Control)(object)fpSpread).Enter += value2;
				((Control)(object)fpSpread).Leave += value3;
				fpSpread.Advance += value4;
				((Control)(object)fpSpread).MouseDown += value5;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
	{
		get
		{
			return _sprImmovableAsset_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprImmovableAsset_Sheet1 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprSchAL17
	{
		get
		{
			return _sprSchAL17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchAL17 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprSchAL17_Sheet1
	{
		get
		{
			return _sprSchAL17_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchAL17_Sheet1 = value;
		}
	}

	internal virtual Label Label300
	{
		get
		{
			return _Label300;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label300 = value;
		}
	}

	internal virtual Label Label301
	{
		get
		{
			return _Label301;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label301 = value;
		}
	}

	internal virtual TextBox txtInt234F
	{
		get
		{
			return _txtInt234F;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtInt234A_TextChanged;
			TextBox textBox = _txtInt234F;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtInt234F = value;
			textBox = _txtInt234F;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
	{
		get
		{
			return _sprSetOffCY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSetOffCY = value;
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
	{
		get
		{
			return _sprSetOffCY_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSetOffCY_Sheet1 = value;
		}
	}

	internal virtual Label Label299
	{
		get
		{
			return _Label299;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label299 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
	{
		get
		{
			return _sprBankForeign;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			MouseEventHandler value2 = sprBankForeign_MouseDown;
			FarPoint.Win.Spread.AdvanceEventHandler value3 = sprBankForeign_Advance;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprBankForeign;
			if (fpSpread != null)
			{
				((Control)(object)fpSpread).MouseDown -= value2;
				fpSpread.Advance -= value3;
			}
			_sprBankForeign = value;
			fpSpread = _sprBankForeign;
			if (fpSpread != null)
			{
				((Control)(object)fpSpread).MouseDown += value2;
				fpSpread.Advance += value3;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
	{
		get
		{
			return _sprBankForeign_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprBankForeign_Sheet1 = value;
		}
	}

	internal virtual TextBox txtZipCode
	{
		get
		{
			return _txtZipCode;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtZipCode = value;
		}
	}

	internal virtual Label Label302
	{
		get
		{
			return _Label302;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label302 = value;
		}
	}

	internal virtual TextBox txtAadharId
	{
		get
		{
			return _txtAadharId;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAadharId = value;
		}
	}

	internal virtual Label Label303
	{
		get
		{
			return _Label303;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label303 = value;
		}
	}

	internal virtual ComboBox cboBenefitUs115HFlg
	{
		get
		{
			return _cboBenefitUs115HFlg;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboBenefitUs115HFlg = value;
		}
	}

	internal virtual Label Label304
	{
		get
		{
			return _Label304;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label304 = value;
		}
	}

	internal virtual Label Label142
	{
		get
		{
			return _Label142;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label142 = value;
		}
	}

	internal virtual Label Label164
	{
		get
		{
			return _Label164;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label164 = value;
		}
	}

	internal virtual TextBox txtOSDed59
	{
		get
		{
			return _txtOSDed59;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			TextBox textBox = _txtOSDed59;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtOSDed59 = value;
			textBox = _txtOSDed59;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtOSDed58
	{
		get
		{
			return _txtOSDed58;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			TextBox textBox = _txtOSDed58;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtOSDed58 = value;
			textBox = _txtOSDed58;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label165
	{
		get
		{
			return _Label165;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label165 = value;
		}
	}

	internal virtual TextBox txtOSDed59RaceHor
	{
		get
		{
			return _txtOSDed59RaceHor;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox textBox = _txtOSDed59RaceHor;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtOSDed59RaceHor = value;
			textBox = _txtOSDed59RaceHor;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtOSDed58RaceHor
	{
		get
		{
			return _txtOSDed58RaceHor;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox textBox = _txtOSDed58RaceHor;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtOSDed58RaceHor = value;
			textBox = _txtOSDed58RaceHor;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label167
	{
		get
		{
			return _Label167;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label167 = value;
		}
	}

	internal virtual Label Label168
	{
		get
		{
			return _Label168;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label168 = value;
		}
	}

	internal virtual TextBox txtMobileNoCountryCode1
	{
		get
		{
			return _txtMobileNoCountryCode1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtMobileNoCountryCode1 = value;
		}
	}

	internal virtual TextBox txtMobileNoCountryCode2
	{
		get
		{
			return _txtMobileNoCountryCode2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtMobileNoCountryCode2 = value;
		}
	}

	internal virtual TextBox txtSTCGSpecialRateDTAA
	{
		get
		{
			return _txtSTCGSpecialRateDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSTCG15Per_TextChanged;
			TextBox textBox = _txtSTCGSpecialRateDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtSTCGSpecialRateDTAA = value;
			textBox = _txtSTCGSpecialRateDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label169
	{
		get
		{
			return _Label169;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label169 = value;
		}
	}

	internal virtual TextBox txtLTCGSpecialRateDTAA
	{
		get
		{
			return _txtLTCGSpecialRateDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtLTCGwithIndex_TextChanged;
			TextBox textBox = _txtLTCGSpecialRateDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtLTCGSpecialRateDTAA = value;
			textBox = _txtLTCGSpecialRateDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label170
	{
		get
		{
			return _Label170;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label170 = value;
		}
	}

	internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
	{
		get
		{
			return _sprOtherAllowanceDetails;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprOtherAllowanceDetails_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = sprOtherAllowanceDetails_Change;
			MouseEventHandler value4 = sprOtherAllowanceDetails_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprOtherAllowanceDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				((Control)(object)fpSpread).MouseDown -= value4;
			}
			_sprOtherAllowanceDetails = value;
			fpSpread = _sprOtherAllowanceDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				((Control)(object)fpSpread).MouseDown += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
	{
		get
		{
			return _sprOtherAllowanceDetails_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprOtherAllowanceDetails_Sheet1 = value;
		}
	}

	internal virtual TextBox txtTotalOtherAllowance
	{
		get
		{
			return _txtTotalOtherAllowance;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotalGrossSalary_TextChanged;
			TextBox textBox = _txtTotalOtherAllowance;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtTotalOtherAllowance = value;
			textBox = _txtTotalOtherAllowance;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label201
	{
		get
		{
			return _Label201;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label201 = value;
		}
	}

	internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
	{
		get
		{
			return _txtSTCGSpecialRateIndiaDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSTCGSpecialRateIndiaDTAA_TextChanged;
			TextBox textBox = _txtSTCGSpecialRateIndiaDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged -= value2;
			}
			_txtSTCGSpecialRateIndiaDTAA = value;
			textBox = _txtSTCGSpecialRateIndiaDTAA;
			if (textBox != null)
			{
				((Control)(object)textBox).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
	{
		get
		{
			return _txtSTCGNotChargeableToTaxDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtSTCGNotChargeableToTaxDTAA = value;
		}
	}

	internal virtual Label Label205
	{
		get
		{
			return _Label205;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label205 = value;
		}
	}

	internal virtual TextBox txtTotalSTCGDTAA
	{
		get
		{
			return _txtTotalSTCGDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalSTCGDTAA = value;
		}
	}

	internal virtual Label Label305
	{
		get
		{
			return _Label305;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label305 = value;
		}
	}

	internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
	{
		get
		{
			return _txtLTCGSpecialRateIndiaDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtLTCGSpecialRateIndiaDTAA = value;
		}
	}

	internal virtual Label Label308
	{
		get
		{
			return _Label308;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label308 = value;
		}
	}

	internal virtual TextBox txtLTCGNotChargeableTaxDTAA
	{
		get
		{
			return _txtLTCGNotChargeableTaxDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtLTCGNotChargeableTaxDTAA = value;
		}
	}

	internal virtual Label Label307
	{
		get
		{
			return _Label307;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label307 = value;
		}
	}
}
