using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR4U_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtBusinessIncome
		{
			get
			{
				return _txtBusinessIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBusinessIncome_TextChanged;
				TextBox textBox = _txtBusinessIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtBusinessIncome = value;
				textBox = _txtBusinessIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label33
		{
			get
			{
				return _Label33;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label33 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label41
		{
			get
			{
				return _Label41;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label40
		{
			get
			{
				return _Label40;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtInterest234C
		{
			get
			{
				return _txtInterest234C;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtInterest234A_TextChanged;
				TextBox textBox = _txtInterest234C;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtInterest234C = value;
				textBox = _txtInterest234C;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtInterest234B
		{
			get
			{
				return _txtInterest234B;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtInterest234A_TextChanged;
				TextBox textBox = _txtInterest234B;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtInterest234B = value;
				textBox = _txtInterest234B;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtInterest234A
		{
			get
			{
				return _txtInterest234A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtInterest234A_TextChanged;
				TextBox textBox = _txtInterest234A;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtInterest234A = value;
				textBox = _txtInterest234A;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotIntrstPayable
		{
			get
			{
				return _txtTotIntrstPayable;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTotIntrstPayable_TextChanged;
				TextBox textBox = _txtTotIntrstPayable;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotIntrstPayable = value;
				textBox = _txtTotIntrstPayable;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBalanceTaxPayable
		{
			get
			{
				return _txtBalanceTaxPayable;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtBalanceTaxPayable_TextChanged;
				TextBox textBox = _txtBalanceTaxPayable;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtBalanceTaxPayable = value;
				textBox = _txtBalanceTaxPayable;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRelief89
		{
			get
			{
				return _txtRelief89;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTaxPlusSCEduCess_TextChanged;
				TextBox textBox = _txtRelief89;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtRelief89 = value;
				textBox = _txtRelief89;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPlusSCEduCess
		{
			get
			{
				return _txtTaxPlusSCEduCess;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTaxPlusSCEduCess_TextChanged;
				TextBox textBox = _txtTaxPlusSCEduCess;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTaxPlusSCEduCess = value;
				textBox = _txtTaxPlusSCEduCess;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtEducationCess
		{
			get
			{
				return _txtEducationCess;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtEducationCess_TextChanged;
				TextBox textBox = _txtEducationCess;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtEducationCess = value;
				textBox = _txtEducationCess;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayableIncome
		{
			get
			{
				return _txtTaxPayableIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTaxPayableIncome_TextChanged;
				TextBox textBox = _txtTaxPayableIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTaxPayableIncome = value;
				textBox = _txtTaxPayableIncome;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label44
		{
			get
			{
				return _Label44;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label44 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label43
		{
			get
			{
				return _Label43;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label42
		{
			get
			{
				return _Label42;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label39
		{
			get
			{
				return _Label39;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label38
		{
			get
			{
				return _Label38;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label38 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label37
		{
			get
			{
				return _Label37;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label48
		{
			get
			{
				return _Label48;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayable
		{
			get
			{
				return _txtTaxPayable;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxPayable = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalTaxPaid
		{
			get
			{
				return _txtTotalTaxPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtTotalTaxPaid_TextChanged;
				TextBox textBox = _txtTotalTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTotalTaxPaid = value;
				textBox = _txtTotalTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSATaxPaid
		{
			get
			{
				return _txtSATaxPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox textBox = _txtSATaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtSATaxPaid = value;
				textBox = _txtSATaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTDSPaid
		{
			get
			{
				return _txtTDSPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox textBox = _txtTDSPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtTDSPaid = value;
				textBox = _txtTDSPaid;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
		{
			get
			{
				return _txtAdvTaxPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox textBox = _txtAdvTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtAdvTaxPaid = value;
				textBox = _txtAdvTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label56
		{
			get
			{
				return _Label56;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label55
		{
			get
			{
				return _Label55;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label54
		{
			get
			{
				return _Label54;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label53
		{
			get
			{
				return _Label53;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label52
		{
			get
			{
				return _Label52;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label51
		{
			get
			{
				return _Label51;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRefund
		{
			get
			{
				return _txtRefund;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRefund = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return _Label58;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTRPAmount
		{
			get
			{
				return _txtTRPAmount;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPAmount = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNameOfTRP
		{
			get
			{
				return _txtNameOfTRP;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNameOfTRP = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTRPIDNo
		{
			get
			{
				return _txtTRPIDNo;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPIDNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label78
		{
			get
			{
				return _Label78;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label78 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label77
		{
			get
			{
				return _Label77;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label77 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label76
		{
			get
			{
				return _Label76;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label76 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label75
		{
			get
			{
				return _Label75;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label75 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskFormDate
		{
			get
			{
				return _mskFormDate;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskFormDate = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtVerificationPAN
		{
			get
			{
				return _txtVerificationPAN;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtVerificationPAN = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFormPlace
		{
			get
			{
				return _txtFormPlace;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFormPlace = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label73
		{
			get
			{
				return _Label73;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label73 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label72
		{
			get
			{
				return _Label72;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label72 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label71
		{
			get
			{
				return _Label71;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label71 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFatherName
		{
			get
			{
				return _txtFatherName;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFatherName = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFullName
		{
			get
			{
				return _txtFullName;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFullName = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr44ADBuss
		{
			get
			{
				return _spr44ADBuss;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = spr44ADBuss_MouseDown;
				FpSpread fpSpread = _spr44ADBuss;
				if (fpSpread != null)
				{
					((Control)fpSpread).MouseDown -= value2;
				}
				_spr44ADBuss = value;
				fpSpread = _spr44ADBuss;
				if (fpSpread != null)
				{
					((Control)fpSpread).MouseDown += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprNatureOfBusiness
		{
			get
			{
				return _sprNatureOfBusiness;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprNatureOfBusiness_Advance;
				EditorNotifyEventHandler value3 = sprNatureOfBusiness_ComboCloseUp;
				MouseEventHandler value4 = sprNatureOfBusiness_MouseDown;
				FpSpread fpSpread = _sprNatureOfBusiness;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				_sprNatureOfBusiness = value;
				fpSpread = _sprNatureOfBusiness;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprNatureOfBusiness_Sheet1
		{
			get
			{
				return _sprNatureOfBusiness_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprNatureOfBusiness_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label90
		{
			get
			{
				return _Label90;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label90 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label88
		{
			get
			{
				return _Label88;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label88 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label84
		{
			get
			{
				return _Label84;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label84 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label99
		{
			get
			{
				return _Label99;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label99 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPIncFrmHVehicles
		{
			get
			{
				return _txtPIncFrmHVehicles;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPIncFrmHVehicles_TextChanged;
				TextBox textBox = _txtPIncFrmHVehicles;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtPIncFrmHVehicles = value;
				textBox = _txtPIncFrmHVehicles;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGTOother
		{
			get
			{
				return _txtGTOother;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGTOother_TextChanged;
				TextBox textBox = _txtGTOother;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtGTOother = value;
				textBox = _txtGTOother;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtGTOaccount
		{
			get
			{
				return _txtGTOaccount;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtGTOother_TextChanged;
				TextBox textBox = _txtGTOaccount;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtGTOaccount = value;
				textBox = _txtGTOaccount;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}
	}
}
