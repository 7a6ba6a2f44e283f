using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra;

public partial class frmITR3_24 : global::System.Windows.Forms.Form
{
	internal virtual global::System.Windows.Forms.TextBox txtNetTaxPayable
	{
		get
		{
			return _txtNetTaxPayable;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtNetTaxPayable = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTaxesPaid
	{
		get
		{
			return _txtTaxesPaid;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxesPaid = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTotalAdditionalTax
	{
		get
		{
			return _txtTotalAdditionalTax;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
			TextBox txtTotalAdditionalTax = _txtTotalAdditionalTax;
			if (txtTotalAdditionalTax != null)
			{
				txtTotalAdditionalTax.TextChanged -= value2;
			}
			_txtTotalAdditionalTax = value;
			txtTotalAdditionalTax = _txtTotalAdditionalTax;
			if (txtTotalAdditionalTax != null)
			{
				txtTotalAdditionalTax.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtHealthEducationCess
	{
		get
		{
			return _txtHealthEducationCess;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
			TextBox txtHealthEducationCess = _txtHealthEducationCess;
			if (txtHealthEducationCess != null)
			{
				txtHealthEducationCess.TextChanged -= value2;
			}
			_txtHealthEducationCess = value;
			txtHealthEducationCess = _txtHealthEducationCess;
			if (txtHealthEducationCess != null)
			{
				txtHealthEducationCess.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtSurcharge12Perc
	{
		get
		{
			return _txtSurcharge12Perc;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
			TextBox txtSurcharge12Perc = _txtSurcharge12Perc;
			if (txtSurcharge12Perc != null)
			{
				txtSurcharge12Perc.TextChanged -= value2;
			}
			_txtSurcharge12Perc = value;
			txtSurcharge12Perc = _txtSurcharge12Perc;
			if (txtSurcharge12Perc != null)
			{
				txtSurcharge12Perc.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
	{
		get
		{
			return _txtAdditionalIncTax18PercAbove;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
			TextBox txtAdditionalIncTax18PercAbove = _txtAdditionalIncTax18PercAbove;
			if (txtAdditionalIncTax18PercAbove != null)
			{
				txtAdditionalIncTax18PercAbove.TextChanged -= value2;
			}
			_txtAdditionalIncTax18PercAbove = value;
			txtAdditionalIncTax18PercAbove = _txtAdditionalIncTax18PercAbove;
			if (txtAdditionalIncTax18PercAbove != null)
			{
				txtAdditionalIncTax18PercAbove.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label386
	{
		get
		{
			return _Label386;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label386 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label387
	{
		get
		{
			return _Label387;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label387 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label388
	{
		get
		{
			return _Label388;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label388 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label389
	{
		get
		{
			return _Label389;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label389 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label390
	{
		get
		{
			return _Label390;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label390 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label391
	{
		get
		{
			return _Label391;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label391 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
	{
		get
		{
			return _txtAmtPrimaryAdjUs92CE_2A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
			TextBox txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
			if (txtAmtPrimaryAdjUs92CE_2A != null)
			{
				txtAmtPrimaryAdjUs92CE_2A.TextChanged -= value2;
			}
			_txtAmtPrimaryAdjUs92CE_2A = value;
			txtAmtPrimaryAdjUs92CE_2A = _txtAmtPrimaryAdjUs92CE_2A;
			if (txtAmtPrimaryAdjUs92CE_2A != null)
			{
				txtAmtPrimaryAdjUs92CE_2A.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label392
	{
		get
		{
			return _Label392;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label392 = value;
		}
	}

	internal virtual global::System.Windows.Forms.ComboBox cboOSPFAY
	{
		get
		{
			return _cboOSPFAY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboOSPFAY = value;
		}
	}

	internal virtual global::System.Windows.Forms.ComboBox cboScheduleAL
	{
		get
		{
			return _cboScheduleAL;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboScheduleAL = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label393
	{
		get
		{
			return _Label393;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label393 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtDividend22e
	{
		get
		{
			return _txtDividend22e;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDividendOthThan22e_TextChanged;
			TextBox txtDividend22e = _txtDividend22e;
			if (txtDividend22e != null)
			{
				txtDividend22e.TextChanged -= value2;
			}
			_txtDividend22e = value;
			txtDividend22e = _txtDividend22e;
			if (txtDividend22e != null)
			{
				txtDividend22e.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label449
	{
		get
		{
			return _Label449;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label449 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTaxDeferred17
	{
		get
		{
			return _txtTaxDeferred17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxDeferred17 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTaxInc17
	{
		get
		{
			return _txtTaxInc17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxInc17 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label187
	{
		get
		{
			return _Label187;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label187 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label406
	{
		get
		{
			return _Label406;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label406 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtDividendsIncome
	{
		get
		{
			return _txtDividendsIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDividendsIncome_TextChanged;
			TextBox txtDividendsIncome = _txtDividendsIncome;
			if (txtDividendsIncome != null)
			{
				txtDividendsIncome.TextChanged -= value2;
			}
			_txtDividendsIncome = value;
			txtDividendsIncome = _txtDividendsIncome;
			if (txtDividendsIncome != null)
			{
				txtDividendsIncome.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox TotAdjustAccTax115BACAmt
	{
		get
		{
			return _TotAdjustAccTax115BACAmt;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TotAdjustAccTax115BACAmt = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIntExp57
	{
		get
		{
			return _txtIntExp57;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtExpensesSec57_TextChanged;
			TextBox txtIntExp = _txtIntExp57;
			if (txtIntExp != null)
			{
				txtIntExp.TextChanged -= value2;
			}
			_txtIntExp57 = value;
			txtIntExp = _txtIntExp57;
			if (txtIntExp != null)
			{
				txtIntExp.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtUsrIntExp57
	{
		get
		{
			return _txtUsrIntExp57;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtUsrIntExp57 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label337
	{
		get
		{
			return _Label337;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label337 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label335
	{
		get
		{
			return _Label335;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label335 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label342
	{
		get
		{
			return _Label342;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label342 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
	{
		get
		{
			return _txtSurcharge25ofSIBeforeMarginal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtSurcharge25ofSIBeforeMarginal = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label340
	{
		get
		{
			return _Label340;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label340 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
	{
		get
		{
			return _txtSurchargeOnAboveCroreBeforeMarginal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtSurchargeOnAboveCroreBeforeMarginal = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label341
	{
		get
		{
			return _Label341;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label341 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label384
	{
		get
		{
			return _Label384;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = Label384_Click;
			Label label = _Label384;
			if (label != null)
			{
				label.Click -= value2;
			}
			_Label384 = value;
			label = _Label384;
			if (label != null)
			{
				label.Click += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtAgriIncRule7and8
	{
		get
		{
			return _txtAgriIncRule7and8;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAgriIncRule7and8 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label416
	{
		get
		{
			return _Label416;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label416 = value;
		}
	}

	internal virtual global::System.Windows.Forms.CheckBox chkOI
	{
		get
		{
			return _chkOI;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkOI = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label424
	{
		get
		{
			return _Label424;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label424 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIncreliefus89A
	{
		get
		{
			return _txtIncreliefus89A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtIncreliefus89A = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
	{
		get
		{
			return _txtIntrstSec10XIISecondProviso;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOSbnksaving_TextChanged;
			TextBox txtIntrstSec10XIISecondProviso = _txtIntrstSec10XIISecondProviso;
			if (txtIntrstSec10XIISecondProviso != null)
			{
				txtIntrstSec10XIISecondProviso.TextChanged -= value2;
			}
			_txtIntrstSec10XIISecondProviso = value;
			txtIntrstSec10XIISecondProviso = _txtIntrstSec10XIISecondProviso;
			if (txtIntrstSec10XIISecondProviso != null)
			{
				txtIntrstSec10XIISecondProviso.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label425
	{
		get
		{
			return _Label425;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label425 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
	{
		get
		{
			return _txtIntrstSec10XIIFirstProviso;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOSbnksaving_TextChanged;
			TextBox txtIntrstSec10XIIFirstProviso = _txtIntrstSec10XIIFirstProviso;
			if (txtIntrstSec10XIIFirstProviso != null)
			{
				txtIntrstSec10XIIFirstProviso.TextChanged -= value2;
			}
			_txtIntrstSec10XIIFirstProviso = value;
			txtIntrstSec10XIIFirstProviso = _txtIntrstSec10XIIFirstProviso;
			if (txtIntrstSec10XIIFirstProviso != null)
			{
				txtIntrstSec10XIIFirstProviso.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label426
	{
		get
		{
			return _Label426;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label426 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
	{
		get
		{
			return _txtIntrstSec10XISecondProviso;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOSbnksaving_TextChanged;
			TextBox txtIntrstSec10XISecondProviso = _txtIntrstSec10XISecondProviso;
			if (txtIntrstSec10XISecondProviso != null)
			{
				txtIntrstSec10XISecondProviso.TextChanged -= value2;
			}
			_txtIntrstSec10XISecondProviso = value;
			txtIntrstSec10XISecondProviso = _txtIntrstSec10XISecondProviso;
			if (txtIntrstSec10XISecondProviso != null)
			{
				txtIntrstSec10XISecondProviso.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label427
	{
		get
		{
			return _Label427;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label427 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
	{
		get
		{
			return _txtIntrstSec10XIFirstProviso;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOSbnksaving_TextChanged;
			TextBox txtIntrstSec10XIFirstProviso = _txtIntrstSec10XIFirstProviso;
			if (txtIntrstSec10XIFirstProviso != null)
			{
				txtIntrstSec10XIFirstProviso.TextChanged -= value2;
			}
			_txtIntrstSec10XIFirstProviso = value;
			txtIntrstSec10XIFirstProviso = _txtIntrstSec10XIFirstProviso;
			if (txtIntrstSec10XIFirstProviso != null)
			{
				txtIntrstSec10XIFirstProviso.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label428
	{
		get
		{
			return _Label428;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label428 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtFamilyPension
	{
		get
		{
			return _txtFamilyPension;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtFamilyPension_TextChanged;
			TextBox txtFamilyPension = _txtFamilyPension;
			if (txtFamilyPension != null)
			{
				txtFamilyPension.TextChanged -= value2;
			}
			_txtFamilyPension = value;
			txtFamilyPension = _txtFamilyPension;
			if (txtFamilyPension != null)
			{
				txtFamilyPension.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label130
	{
		get
		{
			return _Label130;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label130 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtOSOthNotified89A
	{
		get
		{
			return _txtOSOthNotified89A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtFamilyPension_TextChanged;
			TextBox txtOSOthNotified89A = _txtOSOthNotified89A;
			if (txtOSOthNotified89A != null)
			{
				txtOSOthNotified89A.TextChanged -= value2;
			}
			_txtOSOthNotified89A = value;
			txtOSOthNotified89A = _txtOSOthNotified89A;
			if (txtOSOthNotified89A != null)
			{
				txtOSOthNotified89A.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label446
	{
		get
		{
			return _Label446;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label446 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtOSNotified89A
	{
		get
		{
			return _txtOSNotified89A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtFamilyPension_TextChanged;
			TextBox txtOSNotified89A = _txtOSNotified89A;
			if (txtOSNotified89A != null)
			{
				txtOSNotified89A.TextChanged -= value2;
			}
			_txtOSNotified89A = value;
			txtOSNotified89A = _txtOSNotified89A;
			if (txtOSNotified89A != null)
			{
				txtOSNotified89A.TextChanged += value2;
			}
		}
	}

	internal virtual global::FarPoint.Win.Spread.FpSpread sprOS89A
	{
		get
		{
			return _sprOS89A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ChangeEventHandler value2 = sprOS89A_Change;
			FpSpread sprOS89A = _sprOS89A;
			if (sprOS89A != null)
			{
				sprOS89A.Change -= value2;
			}
			_sprOS89A = value;
			sprOS89A = _sprOS89A;
			if (sprOS89A != null)
			{
				sprOS89A.Change += value2;
			}
		}
	}

	internal virtual global::FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
	{
		get
		{
			return _sprOS89A_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprOS89A_Sheet1 = value;
		}
	}

	internal virtual global::System.Windows.Forms.Label Label450
	{
		get
		{
			return _Label450;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label450 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtIncreliefus89AOS
	{
		get
		{
			return _txtIncreliefus89AOS;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			TextBox txtIncreliefus89AOS = _txtIncreliefus89AOS;
			if (txtIncreliefus89AOS != null)
			{
				txtIncreliefus89AOS.TextChanged -= value2;
			}
			_txtIncreliefus89AOS = value;
			txtIncreliefus89AOS = _txtIncreliefus89AOS;
			if (txtIncreliefus89AOS != null)
			{
				txtIncreliefus89AOS.TextChanged += value2;
			}
		}
	}

	internal virtual global::System.Windows.Forms.Label Label451
	{
		get
		{
			return _Label451;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label451 = value;
		}
	}

	internal virtual global::System.Windows.Forms.TextBox txtTaxDeferredPayableCY
	{
		get
		{
			return _txtTaxDeferredPayableCY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTaxDeferredPayableCY = value;
		}
	}
}
