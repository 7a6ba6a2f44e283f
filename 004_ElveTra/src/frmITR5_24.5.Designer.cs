using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.UI;
namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		internal virtual TextBox txtNormalRateTax
		{
			get
			{
				return _txtNormalRateTax;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNormalRateTax_TextChanged;
				TextBox txtNormalRateTax = _txtNormalRateTax;
				if (txtNormalRateTax != null)
				{
					txtNormalRateTax.TextChanged -= value2;
				}
				_txtNormalRateTax = value;
				txtNormalRateTax = _txtNormalRateTax;
				if (txtNormalRateTax != null)
				{
					txtNormalRateTax.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label95
		{
			get
			{
				return _Label95;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label95 = value;
			}
		}

		internal virtual TextBox txtSurcharge
		{
			get
			{
				return _txtSurcharge;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSurcharge_TextChanged;
				TextBox txtSurcharge = _txtSurcharge;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged -= value2;
				}
				_txtSurcharge = value;
				txtSurcharge = _txtSurcharge;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label227
		{
			get
			{
				return _Label227;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label227 = value;
			}
		}

		internal virtual Label Label107
		{
			get
			{
				return _Label107;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label107 = value;
			}
		}

		internal virtual Label Label80
		{
			get
			{
				return _Label80;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label80 = value;
			}
		}

		internal virtual Label Label110
		{
			get
			{
				return _Label110;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label110 = value;
			}
		}

		internal virtual TextBox txtSplRateTax
		{
			get
			{
				return _txtSplRateTax;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNormalRateTax_TextChanged;
				TextBox txtSplRateTax = _txtSplRateTax;
				if (txtSplRateTax != null)
				{
					txtSplRateTax.TextChanged -= value2;
				}
				_txtSplRateTax = value;
				txtSplRateTax = _txtSplRateTax;
				if (txtSplRateTax != null)
				{
					txtSplRateTax.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtRebate
		{
			get
			{
				return _txtRebate;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNormalRateTax_TextChanged;
				TextBox txtRebate = _txtRebate;
				if (txtRebate != null)
				{
					txtRebate.TextChanged -= value2;
				}
				_txtRebate = value;
				txtRebate = _txtRebate;
				if (txtRebate != null)
				{
					txtRebate.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTaxPayableOnTotalIncome
		{
			get
			{
				return _txtTaxPayableOnTotalIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
				TextBox txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (txtTaxPayableOnTotalIncome != null)
				{
					txtTaxPayableOnTotalIncome.TextChanged -= value2;
				}
				_txtTaxPayableOnTotalIncome = value;
				txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (txtTaxPayableOnTotalIncome != null)
				{
					txtTaxPayableOnTotalIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtEduCess
		{
			get
			{
				return _txtEduCess;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayableOnTotalIncome_TextChanged;
				TextBox txtEduCess = _txtEduCess;
				if (txtEduCess != null)
				{
					txtEduCess.TextChanged -= value2;
				}
				_txtEduCess = value;
				txtEduCess = _txtEduCess;
				if (txtEduCess != null)
				{
					txtEduCess.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtGrossTaxLiability
		{
			get
			{
				return _txtGrossTaxLiability;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtdeemedTax_TextChanged;
				TextBox txtGrossTaxLiability = _txtGrossTaxLiability;
				if (txtGrossTaxLiability != null)
				{
					txtGrossTaxLiability.TextChanged -= value2;
				}
				_txtGrossTaxLiability = value;
				txtGrossTaxLiability = _txtGrossTaxLiability;
				if (txtGrossTaxLiability != null)
				{
					txtGrossTaxLiability.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label274
		{
			get
			{
				return _Label274;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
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
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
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
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label276 = value;
			}
		}

		internal virtual Label Label81
		{
			get
			{
				return _Label81;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label81 = value;
			}
		}

		internal virtual TextBox txtTCSPaid
		{
			get
			{
				return _txtTCSPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAdvTaxPaid_TextChanged;
				TextBox txtTCSPaid = _txtTCSPaid;
				if (txtTCSPaid != null)
				{
					txtTCSPaid.TextChanged -= value2;
				}
				_txtTCSPaid = value;
				txtTCSPaid = _txtTCSPaid;
				if (txtTCSPaid != null)
				{
					txtTCSPaid.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label162
		{
			get
			{
				return _Label162;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label162 = value;
			}
		}

		internal virtual TextBox txtRefund
		{
			get
			{
				return _txtRefund;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtRefund_TextChanged;
				EventHandler value3 = txtNetTaxpay115TD_TextChanged;
				TextBox txtRefund = _txtRefund;
				if (txtRefund != null)
				{
					txtRefund.TextChanged -= value2;
					txtRefund.TextChanged -= value3;
				}
				_txtRefund = value;
				txtRefund = _txtRefund;
				if (txtRefund != null)
				{
					txtRefund.TextChanged += value2;
					txtRefund.TextChanged += value3;
				}
			}
		}

		internal virtual TextBox txtTaxPayable
		{
			get
			{
				return _txtTaxPayable;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayable_TextChanged;
				TextBox txtTaxPayable = _txtTaxPayable;
				if (txtTaxPayable != null)
				{
					txtTaxPayable.TextChanged -= value2;
				}
				_txtTaxPayable = value;
				txtTaxPayable = _txtTaxPayable;
				if (txtTaxPayable != null)
				{
					txtTaxPayable.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalTaxesPaid
		{
			get
			{
				return _txtTotalTaxesPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAggregateLiability_TextChanged;
				TextBox txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (txtTotalTaxesPaid != null)
				{
					txtTotalTaxesPaid.TextChanged -= value2;
				}
				_txtTotalTaxesPaid = value;
				txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (txtTotalTaxesPaid != null)
				{
					txtTotalTaxesPaid.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSATaxPaid
		{
			get
			{
				return _txtSATaxPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAdvTaxPaid_TextChanged;
				TextBox txtSATaxPaid = _txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					txtSATaxPaid.TextChanged -= value2;
				}
				_txtSATaxPaid = value;
				txtSATaxPaid = _txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					txtSATaxPaid.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTDSPaid
		{
			get
			{
				return _txtTDSPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAdvTaxPaid_TextChanged;
				TextBox txtTDSPaid = _txtTDSPaid;
				if (txtTDSPaid != null)
				{
					txtTDSPaid.TextChanged -= value2;
				}
				_txtTDSPaid = value;
				txtTDSPaid = _txtTDSPaid;
				if (txtTDSPaid != null)
				{
					txtTDSPaid.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtAdvTaxPaid
		{
			get
			{
				return _txtAdvTaxPaid;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAdvTaxPaid_TextChanged;
				TextBox txtAdvTaxPaid = _txtAdvTaxPaid;
				if (txtAdvTaxPaid != null)
				{
					txtAdvTaxPaid.TextChanged -= value2;
				}
				_txtAdvTaxPaid = value;
				txtAdvTaxPaid = _txtAdvTaxPaid;
				if (txtAdvTaxPaid != null)
				{
					txtAdvTaxPaid.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label82
		{
			get
			{
				return _Label82;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label82 = value;
			}
		}

		internal virtual Label Label83
		{
			get
			{
				return _Label83;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label83 = value;
			}
		}

		internal virtual Label Label84
		{
			get
			{
				return _Label84;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label84 = value;
			}
		}

		internal virtual Label Label85
		{
			get
			{
				return _Label85;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label85 = value;
			}
		}

		internal virtual Label Label86
		{
			get
			{
				return _Label86;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label86 = value;
			}
		}

		internal virtual Label Label87
		{
			get
			{
				return _Label87;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label87 = value;
			}
		}

		internal virtual Label Label97
		{
			get
			{
				return _Label97;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label97 = value;
			}
		}

		internal virtual Label Label99
		{
			get
			{
				return _Label99;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label99 = value;
			}
		}

		internal virtual Label Label104
		{
			get
			{
				return _Label104;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label104 = value;
			}
		}

		internal virtual Label Label106
		{
			get
			{
				return _Label106;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label106 = value;
			}
		}

		internal virtual TextBox txtAggregateLiability
		{
			get
			{
				return _txtAggregateLiability;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAggregateLiability_TextChanged;
				TextBox txtAggregateLiability = _txtAggregateLiability;
				if (txtAggregateLiability != null)
				{
					txtAggregateLiability.TextChanged -= value2;
				}
				_txtAggregateLiability = value;
				txtAggregateLiability = _txtAggregateLiability;
				if (txtAggregateLiability != null)
				{
					txtAggregateLiability.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalInterest
		{
			get
			{
				return _txtTotalInterest;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetTaxLiability_TextChanged;
				TextBox txtTotalInterest = _txtTotalInterest;
				if (txtTotalInterest != null)
				{
					txtTotalInterest.TextChanged -= value2;
				}
				_txtTotalInterest = value;
				txtTotalInterest = _txtTotalInterest;
				if (txtTotalInterest != null)
				{
					txtTotalInterest.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtRelief90
		{
			get
			{
				return _txtRelief90;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtRelief90_TextChanged;
				TextBox txtRelief = _txtRelief90;
				if (txtRelief != null)
				{
					txtRelief.TextChanged -= value2;
				}
				_txtRelief90 = value;
				txtRelief = _txtRelief90;
				if (txtRelief != null)
				{
					txtRelief.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtInt234C
		{
			get
			{
				return _txtInt234C;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				TextBox txtInt234C = _txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged -= value2;
				}
				_txtInt234C = value;
				txtInt234C = _txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtRelief91
		{
			get
			{
				return _txtRelief91;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtRelief90_TextChanged;
				TextBox txtRelief = _txtRelief91;
				if (txtRelief != null)
				{
					txtRelief.TextChanged -= value2;
				}
				_txtRelief91 = value;
				txtRelief = _txtRelief91;
				if (txtRelief != null)
				{
					txtRelief.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtInt234B
		{
			get
			{
				return _txtInt234B;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				TextBox txtInt234B = _txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged -= value2;
				}
				_txtInt234B = value;
				txtInt234B = _txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtInt234A
		{
			get
			{
				return _txtInt234A;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInt234A_TextChanged;
				TextBox txtInt234A = _txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged -= value2;
				}
				_txtInt234A = value;
				txtInt234A = _txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalRelief
		{
			get
			{
				return _txtTotalRelief;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayable115JD_TextChanged;
				TextBox txtTotalRelief = _txtTotalRelief;
				if (txtTotalRelief != null)
				{
					txtTotalRelief.TextChanged -= value2;
				}
				_txtTotalRelief = value;
				txtTotalRelief = _txtTotalRelief;
				if (txtTotalRelief != null)
				{
					txtTotalRelief.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label111
		{
			get
			{
				return _Label111;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label111 = value;
			}
		}

		internal virtual Label Label89
		{
			get
			{
				return _Label89;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label89 = value;
			}
		}

		internal virtual TextBox txtNetTaxLiability
		{
			get
			{
				return _txtNetTaxLiability;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetTaxLiability_TextChanged;
				TextBox txtNetTaxLiability = _txtNetTaxLiability;
				if (txtNetTaxLiability != null)
				{
					txtNetTaxLiability.TextChanged -= value2;
				}
				_txtNetTaxLiability = value;
				txtNetTaxLiability = _txtNetTaxLiability;
				if (txtNetTaxLiability != null)
				{
					txtNetTaxLiability.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label100
		{
			get
			{
				return _Label100;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label100 = value;
			}
		}

		internal virtual Label Label141
		{
			get
			{
				return _Label141;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label141 = value;
			}
		}

		internal virtual Label Label272
		{
			get
			{
				return _Label272;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label272 = value;
			}
		}

		internal virtual Label Label273
		{
			get
			{
				return _Label273;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label273 = value;
			}
		}

		internal virtual Label Label62
		{
			get
			{
				return _Label62;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label62 = value;
			}
		}

		internal virtual TextBox txtTRPAmount
		{
			get
			{
				return _txtTRPAmount;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPAmount = value;
			}
		}

		internal virtual Label Label63
		{
			get
			{
				return _Label63;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label63 = value;
			}
		}

		internal virtual Label Label135
		{
			get
			{
				return _Label135;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label135 = value;
			}
		}

		internal virtual TextBox txtTRPName
		{
			get
			{
				return _txtTRPName;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPName = value;
			}
		}

		internal virtual TextBox txtTRPIDNo
		{
			get
			{
				return _txtTRPIDNo;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTRPIDNo = value;
			}
		}

		internal virtual Label Label134
		{
			get
			{
				return _Label134;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label134 = value;
			}
		}

		internal virtual Label Label133
		{
			get
			{
				return _Label133;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label133 = value;
			}
		}

		internal virtual Label Label64
		{
			get
			{
				return _Label64;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label64 = value;
			}
		}

		internal virtual Label Label102
		{
			get
			{
				return _Label102;
			}
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label102 = value;
			}
		}
	}
}
