using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
		#region Fields

		internal virtual TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged -= obj;
				}

				_txtOthDonationD = value;
				if (_txtOthDonationD != null)
				{
					_txtOthDonationD.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged -= obj;
				}

				_txtCashDonationd = value;
				if (_txtCashDonationd != null)
				{
					_txtCashDonationd.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged -= obj;
				}

				_txtOthDonationC = value;
				if (_txtOthDonationC != null)
				{
					_txtOthDonationC.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged -= obj;
				}

				_txtCashDonationC = value;
				if (_txtCashDonationC != null)
				{
					_txtCashDonationC.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged -= obj;
				}

				_txtCashDonationB = value;
				if (_txtCashDonationB != null)
				{
					_txtCashDonationB.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged -= obj;
				}

				_txtOthDonationB = value;
				if (_txtOthDonationB != null)
				{
					_txtOthDonationB.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOthDonationA_TextChanged;
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged -= obj;
				}

				_txtOthDonationA = value;
				if (_txtOthDonationA != null)
				{
					_txtOthDonationA.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtCashDonationA_TextChanged;
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged -= obj;
				}

				_txtCashDonationA = value;
				if (_txtCashDonationA != null)
				{
					_txtCashDonationA.TextChanged += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = sprEIagri_Enter;
				EventHandler obj2 = sprEIagri_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprEIagri_Advance;
				MouseEventHandler obj4 = sprEIagri_MouseDown;
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter -= obj;
					_sprEIagri.Leave -= obj2;
					_sprEIagri.Advance -= obj3;
					_sprEIagri.MouseDown -= obj4;
				}

				_sprEIagri = value;
				if (_sprEIagri != null)
				{
					_sprEIagri.Enter += obj;
					_sprEIagri.Leave += obj2;
					_sprEIagri.Advance += obj3;
					_sprEIagri.MouseDown += obj4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = sprEmtDTAA_Change;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprEmtDTAA_Advance;
				MouseEventHandler obj3 = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler obj4 = sprEmtDTAA_ComboCloseUp;
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change -= obj;
					_sprEmtDTAA.Advance -= obj2;
					_sprEmtDTAA.MouseDown -= obj3;
					_sprEmtDTAA.ComboCloseUp -= obj4;
				}

				_sprEmtDTAA = value;
				if (_sprEmtDTAA != null)
				{
					_sprEmtDTAA.Change += obj;
					_sprEmtDTAA.Advance += obj2;
					_sprEmtDTAA.MouseDown += obj3;
					_sprEmtDTAA.ComboCloseUp += obj4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
		{
			get
			{
				return _sprSchAMTC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = sprSchAMTC_Change;
				if (_sprSchAMTC != null)
				{
					_sprSchAMTC.Change -= obj;
				}

				_sprSchAMTC = value;
				if (_sprSchAMTC != null)
				{
					_sprSchAMTC.Change += obj;
				}
			}
		}

		internal virtual TextBox txtAMTJC
		{
			get
			{
				return _txtAMTJC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtAMTJC_TextChanged;
				if (_txtAMTJC != null)
				{
					_txtAMTJC.TextChanged -= obj;
				}

				_txtAMTJC = value;
				if (_txtAMTJC != null)
				{
					_txtAMTJC.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtAMTTotAdj
		{
			get
			{
				return _txtAMTTotAdj;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtAMTTotInc_TextChanged;
				if (_txtAMTTotAdj != null)
				{
					_txtAMTTotAdj.TextChanged -= obj;
				}

				_txtAMTTotAdj = value;
				if (_txtAMTTotAdj != null)
				{
					_txtAMTTotAdj.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtAMTAdj
		{
			get
			{
				return _txtAMTAdj;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtAMTTotInc_TextChanged;
				if (_txtAMTAdj != null)
				{
					_txtAMTAdj.TextChanged -= obj;
				}

				_txtAMTAdj = value;
				if (_txtAMTAdj != null)
				{
					_txtAMTAdj.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtAMTTotInc
		{
			get
			{
				return _txtAMTTotInc;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtAMTTotInc_TextChanged;
				if (_txtAMTTotInc != null)
				{
					_txtAMTTotInc.TextChanged -= obj;
				}

				_txtAMTTotInc = value;
				if (_txtAMTTotInc != null)
				{
					_txtAMTTotInc.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtdeemedTax
		{
			get
			{
				return _txtdeemedTax;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTaxLiability_TextChanged;
				if (_txtdeemedTax != null)
				{
					_txtdeemedTax.TextChanged -= obj;
				}

				_txtdeemedTax = value;
				if (_txtdeemedTax != null)
				{
					_txtdeemedTax.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtDeemedSurcharge
		{
			get
			{
				return _txtDeemedSurcharge;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtDeemedSurcharge_TextChanged;
				if (_txtDeemedSurcharge != null)
				{
					_txtDeemedSurcharge.TextChanged -= obj;
				}

				_txtDeemedSurcharge = value;
				if (_txtDeemedSurcharge != null)
				{
					_txtDeemedSurcharge.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTaxPayable_TextChanged;
				if (_txtTaxPaid115JD != null)
				{
					_txtTaxPaid115JD.TextChanged -= obj;
				}

				_txtTaxPaid115JD = value;
				if (_txtTaxPaid115JD != null)
				{
					_txtTaxPaid115JD.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtGrossTaxPayable
		{
			get
			{
				return _txtGrossTaxPayable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTaxPayable_TextChanged;
				if (_txtGrossTaxPayable != null)
				{
					_txtGrossTaxPayable.TextChanged -= obj;
				}

				_txtGrossTaxPayable = value;
				if (_txtGrossTaxPayable != null)
				{
					_txtGrossTaxPayable.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtTaxPayable115JD
		{
			get
			{
				return _txtTaxPayable115JD;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTaxPayable115JD_TextChanged;
				if (_txtTaxPayable115JD != null)
				{
					_txtTaxPayable115JD.TextChanged -= obj;
				}

				_txtTaxPayable115JD = value;
				if (_txtTaxPayable115JD != null)
				{
					_txtTaxPayable115JD.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtOSbnksaving_TextChanged;
				if (_txtOSPassInc != null)
				{
					_txtOSPassInc.TextChanged -= obj;
				}

				_txtOSPassInc = value;
				if (_txtOSPassInc != null)
				{
					_txtOSPassInc.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtdeemedIncome
		{
			get
			{
				return _txtdeemedIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtDeemedSurcharge_TextChanged;
				if (_txtdeemedIncome != null)
				{
					_txtdeemedIncome.TextChanged -= obj;
				}

				_txtdeemedIncome = value;
				if (_txtdeemedIncome != null)
				{
					_txtdeemedIncome.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtHPPassInc
		{
			get
			{
				return _txtHPPassInc;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalHousePropIncome_TextChanged;
				if (_txtHPPassInc != null)
				{
					_txtHPPassInc.TextChanged -= obj;
				}

				_txtHPPassInc = value;
				if (_txtHPPassInc != null)
				{
					_txtHPPassInc.TextChanged += obj;
				}
			}
		}
		#endregion
	}
}
