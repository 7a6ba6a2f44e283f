using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
    internal virtual TextBox txtNormalRateTax
	{
		get
		{
			return _txtNormalRateTax;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtNormalRateTax_TextChanged;
			if (_txtNormalRateTax != null)
			{
				_txtNormalRateTax.TextChanged -= eventHandler;
			}
			_txtNormalRateTax = value;
			if (_txtNormalRateTax != null)
			{
				_txtNormalRateTax.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label95
	{
		get
		{
			return _Label95;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtSurcharge_TextChanged;
			if (_txtSurcharge != null)
			{
				_txtSurcharge.TextChanged -= eventHandler;
			}
			_txtSurcharge = value;
			if (_txtSurcharge != null)
			{
				_txtSurcharge.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label227
	{
		get
		{
			return _Label227;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtNormalRateTax_TextChanged;
			if (_txtSplRateTax != null)
			{
				_txtSplRateTax.TextChanged -= eventHandler;
			}
			_txtSplRateTax = value;
			if (_txtSplRateTax != null)
			{
				_txtSplRateTax.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtRebate
	{
		get
		{
			return _txtRebate;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtNormalRateTax_TextChanged;
			if (_txtRebate != null)
			{
				_txtRebate.TextChanged -= eventHandler;
			}
			_txtRebate = value;
			if (_txtRebate != null)
			{
				_txtRebate.TextChanged += eventHandler;
			}
		}
	}

    internal virtual TextBox txtTaxPayableOnTotalIncome
	{
		get
		{
			return _txtTaxPayableOnTotalIncome;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtTaxPayableOnTotalIncome_TextChanged;
			if (_txtTaxPayableOnTotalIncome != null)
			{
				_txtTaxPayableOnTotalIncome.TextChanged -= eventHandler;
			}
			_txtTaxPayableOnTotalIncome = value;
			if (_txtTaxPayableOnTotalIncome != null)
			{
				_txtTaxPayableOnTotalIncome.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtEduCess
	{
		get
		{
			return _txtEduCess;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtTaxPayableOnTotalIncome_TextChanged;
			if (_txtEduCess != null)
			{
				_txtEduCess.TextChanged -= eventHandler;
			}
			_txtEduCess = value;
			if (_txtEduCess != null)
			{
				_txtEduCess.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtGrossTaxLiability
	{
		get
		{
			return _txtGrossTaxLiability;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtdeemedTax_TextChanged;
			if (_txtGrossTaxLiability != null)
			{
				_txtGrossTaxLiability.TextChanged -= eventHandler;
			}
			_txtGrossTaxLiability = value;
			if (_txtGrossTaxLiability != null)
			{
				_txtGrossTaxLiability.TextChanged += eventHandler;
			}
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
	
	internal virtual Label Label81
	{
		get
		{
			return _Label81;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
			if (_txtTCSPaid != null)
			{
				_txtTCSPaid.TextChanged -= eventHandler;
			}
			_txtTCSPaid = value;
			if (_txtTCSPaid != null)
			{
				_txtTCSPaid.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label162
	{
		get
		{
			return _Label162;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtRefund_TextChanged;
			EventHandler eventHandler2 = txtNetTaxpay115TD_TextChanged;
			if (_txtRefund != null)
			{
				_txtRefund.TextChanged -= eventHandler;
				_txtRefund.TextChanged -= eventHandler2;
			}
			_txtRefund = value;
			if (_txtRefund != null)
			{
				_txtRefund.TextChanged += eventHandler;
				_txtRefund.TextChanged += eventHandler2;
			}
		}
	}
	
	internal virtual TextBox txtTaxPayable
	{
		get
		{
			return _txtTaxPayable;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtTaxPayable_TextChanged;
			if (_txtTaxPayable != null)
			{
				_txtTaxPayable.TextChanged -= eventHandler;
			}
			_txtTaxPayable = value;
			if (_txtTaxPayable != null)
			{
				_txtTaxPayable.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtTotalTaxesPaid
	{
		get
		{
			return _txtTotalTaxesPaid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAggregateLiability_TextChanged;
			if (_txtTotalTaxesPaid != null)
			{
				_txtTotalTaxesPaid.TextChanged -= eventHandler;
			}
			_txtTotalTaxesPaid = value;
			if (_txtTotalTaxesPaid != null)
			{
				_txtTotalTaxesPaid.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtSATaxPaid
	{
		get
		{
			return _txtSATaxPaid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
			if (_txtSATaxPaid != null)
			{
				_txtSATaxPaid.TextChanged -= eventHandler;
			}
			_txtSATaxPaid = value;
			if (_txtSATaxPaid != null)
			{
				_txtSATaxPaid.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtTDSPaid
	{
		get
		{
			return _txtTDSPaid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
			if (_txtTDSPaid != null)
			{
				_txtTDSPaid.TextChanged -= eventHandler;
			}
			_txtTDSPaid = value;
			if (_txtTDSPaid != null)
			{
				_txtTDSPaid.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtAdvTaxPaid
	{
		get
		{
			return _txtAdvTaxPaid;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
			if (_txtAdvTaxPaid != null)
			{
				_txtAdvTaxPaid.TextChanged -= eventHandler;
			}
			_txtAdvTaxPaid = value;
			if (_txtAdvTaxPaid != null)
			{
				_txtAdvTaxPaid.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label82
	{
		get
		{
			return _Label82;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtAggregateLiability_TextChanged;
			if (_txtAggregateLiability != null)
			{
				_txtAggregateLiability.TextChanged -= eventHandler;
			}
			_txtAggregateLiability = value;
			if (_txtAggregateLiability != null)
			{
				_txtAggregateLiability.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtTotalInterest
	{
		get
		{
			return _txtTotalInterest;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtNetTaxLiability_TextChanged;
			if (_txtTotalInterest != null)
			{
				_txtTotalInterest.TextChanged -= eventHandler;
			}
			_txtTotalInterest = value;
			if (_txtTotalInterest != null)
			{
				_txtTotalInterest.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtRelief90
	{
		get
		{
			return _txtRelief90;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtRelief90_TextChanged;
			if (_txtRelief90 != null)
			{
				_txtRelief90.TextChanged -= eventHandler;
			}
			_txtRelief90 = value;
			if (_txtRelief90 != null)
			{
				_txtRelief90.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtInt234C
	{
		get
		{
			return _txtInt234C;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtInt234A_TextChanged;
			if (_txtInt234C != null)
			{
				_txtInt234C.TextChanged -= eventHandler;
			}
			_txtInt234C = value;
			if (_txtInt234C != null)
			{
				_txtInt234C.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtRelief91
	{
		get
		{
			return _txtRelief91;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtRelief90_TextChanged;
			if (_txtRelief91 != null)
			{
				_txtRelief91.TextChanged -= eventHandler;
			}
			_txtRelief91 = value;
			if (_txtRelief91 != null)
			{
				_txtRelief91.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtInt234B
	{
		get
		{
			return _txtInt234B;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtInt234A_TextChanged;
			if (_txtInt234B != null)
			{
				_txtInt234B.TextChanged -= eventHandler;
			}
			_txtInt234B = value;
			if (_txtInt234B != null)
			{
				_txtInt234B.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtInt234A
	{
		get
		{
			return _txtInt234A;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtInt234A_TextChanged;
			if (_txtInt234A != null)
			{
				_txtInt234A.TextChanged -= eventHandler;
			}
			_txtInt234A = value;
			if (_txtInt234A != null)
			{
				_txtInt234A.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual TextBox txtTotalRelief
	{
		get
		{
			return _txtTotalRelief;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtTaxPayable115JD_TextChanged;
			if (_txtTotalRelief != null)
			{
				_txtTotalRelief.TextChanged -= eventHandler;
			}
			_txtTotalRelief = value;
			if (_txtTotalRelief != null)
			{
				_txtTotalRelief.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label111
	{
		get
		{
			return _Label111;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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

		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler eventHandler = txtNetTaxLiability_TextChanged;
			if (_txtNetTaxLiability != null)
			{
				_txtNetTaxLiability.TextChanged -= eventHandler;
			}
			_txtNetTaxLiability = value;
			if (_txtNetTaxLiability != null)
			{
				_txtNetTaxLiability.TextChanged += eventHandler;
			}
		}
	}
	
	internal virtual Label Label100
	{
		get
		{
			return _Label100;
		}
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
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
	
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label102 = value;
		}
	}
	}
}
