using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra;

public partial class frmITR3_24 : global::System.Windows.Forms.Form
{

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
}
