using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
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
				EventHandler obj = txtNormalRateTax_TextChanged;
				TextBox txtNormalRateTax = _txtNormalRateTax;
				if (txtNormalRateTax != null)
				{
					txtNormalRateTax.TextChanged -= obj;
				}

				_txtNormalRateTax = value;
				txtNormalRateTax = _txtNormalRateTax;
				if (txtNormalRateTax != null)
				{
					txtNormalRateTax.TextChanged += obj;
				}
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

		internal virtual TextBox txtSurcharge
		{
			get
			{
				return _txtSurcharge;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSurcharge25per_TextChanged;
				TextBox txtSurcharge = _txtSurcharge;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged -= obj;
				}

				_txtSurcharge = value;
				txtSurcharge = _txtSurcharge;
				if (txtSurcharge != null)
				{
					txtSurcharge.TextChanged += obj;
				}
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

		internal virtual Label Label88
		{
			get
			{
				return _Label88;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label88 = value;
			}
		}

		internal virtual TextBox txtTaxPybleOnRebate
		{
			get
			{
				return _txtTaxPybleOnRebate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTaxPybleOnRebate_TextChanged;
				TextBox txtTaxPybleOnRebate = _txtTaxPybleOnRebate;
				if (txtTaxPybleOnRebate != null)
				{
					txtTaxPybleOnRebate.TextChanged -= obj;
				}

				_txtTaxPybleOnRebate = value;
				txtTaxPybleOnRebate = _txtTaxPybleOnRebate;
				if (txtTaxPybleOnRebate != null)
				{
					txtTaxPybleOnRebate.TextChanged += obj;
				}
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

		internal virtual TextBox txtRebate87A
		{
			get
			{
				return _txtRebate87A;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtRebate87A_TextChanged;
				TextBox txtRebate87A = _txtRebate87A;
				if (txtRebate87A != null)
				{
					txtRebate87A.TextChanged -= obj;
				}

				_txtRebate87A = value;
				txtRebate87A = _txtRebate87A;
				if (txtRebate87A != null)
				{
					txtRebate87A.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label90
		{
			get
			{
				return _Label90;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label90 = value;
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
				EventHandler obj = txtRefund_TextChanged;
				TextBox txtRefund = _txtRefund;
				if (txtRefund != null)
				{
					txtRefund.TextChanged -= obj;
				}

				_txtRefund = value;
				txtRefund = _txtRefund;
				if (txtRefund != null)
				{
					txtRefund.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label226
		{
			get
			{
				return _Label226;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label226 = value;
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
				EventHandler obj = txtTaxPayable_TextChanged;
				TextBox txtTaxPayable = _txtTaxPayable;
				if (txtTaxPayable != null)
				{
					txtTaxPayable.TextChanged -= obj;
				}

				_txtTaxPayable = value;
				txtTaxPayable = _txtTaxPayable;
				if (txtTaxPayable != null)
				{
					txtTaxPayable.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label91
		{
			get
			{
				return _Label91;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label91 = value;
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
				EventHandler obj = txtTotalTaxesPaid_TextChanged;
				TextBox txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (txtTotalTaxesPaid != null)
				{
					txtTotalTaxesPaid.TextChanged -= obj;
				}

				_txtTotalTaxesPaid = value;
				txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (txtTotalTaxesPaid != null)
				{
					txtTotalTaxesPaid.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label225
		{
			get
			{
				return _Label225;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label225 = value;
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
				EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox txtSATaxPaid = _txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					txtSATaxPaid.TextChanged -= obj;
				}

				_txtSATaxPaid = value;
				txtSATaxPaid = _txtSATaxPaid;
				if (txtSATaxPaid != null)
				{
					txtSATaxPaid.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label92
		{
			get
			{
				return _Label92;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label92 = value;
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
				EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox txtTDSPaid = _txtTDSPaid;
				if (txtTDSPaid != null)
				{
					txtTDSPaid.TextChanged -= obj;
				}

				_txtTDSPaid = value;
				txtTDSPaid = _txtTDSPaid;
				if (txtTDSPaid != null)
				{
					txtTDSPaid.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label93
		{
			get
			{
				return _Label93;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label93 = value;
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
				EventHandler obj = txtAdvTaxPaid_TextChanged;
				TextBox txtAdvTaxPaid = _txtAdvTaxPaid;
				if (txtAdvTaxPaid != null)
				{
					txtAdvTaxPaid.TextChanged -= obj;
				}

				_txtAdvTaxPaid = value;
				txtAdvTaxPaid = _txtAdvTaxPaid;
				if (txtAdvTaxPaid != null)
				{
					txtAdvTaxPaid.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label94
		{
			get
			{
				return _Label94;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label94 = value;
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
				EventHandler obj = txtAggregateLiability_TextChanged;
				TextBox txtAggregateLiability = _txtAggregateLiability;
				if (txtAggregateLiability != null)
				{
					txtAggregateLiability.TextChanged -= obj;
				}

				_txtAggregateLiability = value;
				txtAggregateLiability = _txtAggregateLiability;
				if (txtAggregateLiability != null)
				{
					txtAggregateLiability.TextChanged += obj;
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
				EventHandler obj = txtNetTaxLiability_TextChanged;
				TextBox txtTotalInterest = _txtTotalInterest;
				if (txtTotalInterest != null)
				{
					txtTotalInterest.TextChanged -= obj;
				}

				_txtTotalInterest = value;
				txtTotalInterest = _txtTotalInterest;
				if (txtTotalInterest != null)
				{
					txtTotalInterest.TextChanged += obj;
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

		internal virtual TextBox txtRelief89
		{
			get
			{
				return _txtRelief89;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtRelief89_TextChanged;
				TextBox txtRelief89 = _txtRelief89;
				if (txtRelief89 != null)
				{
					txtRelief89.TextChanged -= obj;
				}

				_txtRelief89 = value;
				txtRelief89 = _txtRelief89;
				if (txtRelief89 != null)
				{
					txtRelief89.TextChanged += obj;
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
				EventHandler obj = txtRelief89_TextChanged;
				TextBox txtRelief90 = _txtRelief90;
				if (txtRelief90 != null)
				{
					txtRelief90.TextChanged -= obj;
				}

				_txtRelief90 = value;
				txtRelief90 = _txtRelief90;
				if (txtRelief90 != null)
				{
					txtRelief90.TextChanged += obj;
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
				EventHandler obj = txtInt234A_TextChanged;
				TextBox txtInt234C = _txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged -= obj;
				}

				_txtInt234C = value;
				txtInt234C = _txtInt234C;
				if (txtInt234C != null)
				{
					txtInt234C.TextChanged += obj;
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
				EventHandler obj = txtRelief89_TextChanged;
				TextBox txtRelief91 = _txtRelief91;
				if (txtRelief91 != null)
				{
					txtRelief91.TextChanged -= obj;
				}

				_txtRelief91 = value;
				txtRelief91 = _txtRelief91;
				if (txtRelief91 != null)
				{
					txtRelief91.TextChanged += obj;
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
				EventHandler obj = txtInt234A_TextChanged;
				TextBox txtInt234B = _txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged -= obj;
				}

				_txtInt234B = value;
				txtInt234B = _txtInt234B;
				if (txtInt234B != null)
				{
					txtInt234B.TextChanged += obj;
				}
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
				EventHandler obj = txtNormalRateTax_TextChanged;
				TextBox txtSplRateTax = _txtSplRateTax;
				if (txtSplRateTax != null)
				{
					txtSplRateTax.TextChanged -= obj;
				}

				_txtSplRateTax = value;
				txtSplRateTax = _txtSplRateTax;
				if (txtSplRateTax != null)
				{
					txtSplRateTax.TextChanged += obj;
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
				EventHandler obj = txtInt234A_TextChanged;
				TextBox txtInt234A = _txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged -= obj;
				}

				_txtInt234A = value;
				txtInt234A = _txtInt234A;
				if (txtInt234A != null)
				{
					txtInt234A.TextChanged += obj;
				}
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

		internal virtual TextBox txtRebate
		{
			get
			{
				return _txtRebate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtNormalRateTax_TextChanged;
				TextBox txtRebate = _txtRebate;
				if (txtRebate != null)
				{
					txtRebate.TextChanged -= obj;
				}

				_txtRebate = value;
				txtRebate = _txtRebate;
				if (txtRebate != null)
				{
					txtRebate.TextChanged += obj;
				}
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

		internal virtual TextBox txtTaxPayableOnTotalIncome
		{
			get
			{
				return _txtTaxPayableOnTotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTaxPayableOnTotalIncome_TextChanged;
				TextBox txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (txtTaxPayableOnTotalIncome != null)
				{
					txtTaxPayableOnTotalIncome.TextChanged -= obj;
				}

				_txtTaxPayableOnTotalIncome = value;
				txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (txtTaxPayableOnTotalIncome != null)
				{
					txtTaxPayableOnTotalIncome.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label105
		{
			get
			{
				return _Label105;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label105 = value;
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
				EventHandler obj = txtEduCess_TextChanged;
				TextBox txtEduCess = _txtEduCess;
				if (txtEduCess != null)
				{
					txtEduCess.TextChanged -= obj;
				}

				_txtEduCess = value;
				txtEduCess = _txtEduCess;
				if (txtEduCess != null)
				{
					txtEduCess.TextChanged += obj;
				}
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

		internal virtual TextBox txtGrossTaxLiability
		{
			get
			{
				return _txtGrossTaxLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtGrossTaxLiability_TextChanged;
				TextBox txtGrossTaxLiability = _txtGrossTaxLiability;
				if (txtGrossTaxLiability != null)
				{
					txtGrossTaxLiability.TextChanged -= obj;
				}

				_txtGrossTaxLiability = value;
				txtGrossTaxLiability = _txtGrossTaxLiability;
				if (txtGrossTaxLiability != null)
				{
					txtGrossTaxLiability.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label103
		{
			get
			{
				return _Label103;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label103 = value;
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
				EventHandler obj = txtTaxPayable115JD_TextChanged;
				TextBox txtTotalRelief = _txtTotalRelief;
				if (txtTotalRelief != null)
				{
					txtTotalRelief.TextChanged -= obj;
				}

				_txtTotalRelief = value;
				txtTotalRelief = _txtTotalRelief;
				if (txtTotalRelief != null)
				{
					txtTotalRelief.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label101
		{
			get
			{
				return _Label101;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label101 = value;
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

		internal virtual TextBox txtNetTaxLiability
		{
			get
			{
				return _txtNetTaxLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtNetTaxLiability_TextChanged;
				TextBox txtNetTaxLiability = _txtNetTaxLiability;
				if (txtNetTaxLiability != null)
				{
					txtNetTaxLiability.TextChanged -= obj;
				}

				_txtNetTaxLiability = value;
				txtNetTaxLiability = _txtNetTaxLiability;
				if (txtNetTaxLiability != null)
				{
					txtNetTaxLiability.TextChanged += obj;
				}
			}
		}

		internal virtual Label Label98
		{
			get
			{
				return _Label98;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label98 = value;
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

		internal virtual TextBox txtSITAXTotal
		{
			get
			{
				return _txtSITAXTotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSchdSITotal_TextChanged;
				TextBox txtSITAXTotal = _txtSITAXTotal;
				if (txtSITAXTotal != null)
				{
					txtSITAXTotal.TextChanged -= obj;
				}

				_txtSITAXTotal = value;
				txtSITAXTotal = _txtSITAXTotal;
				if (txtSITAXTotal != null)
				{
					txtSITAXTotal.TextChanged += obj;
				}
			}
		}

		internal virtual TextBox txtSchdSITotal
		{
			get
			{
				return _txtSchdSITotal;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtSchdSITotal_TextChanged;
				TextBox txtSchdSITotal = _txtSchdSITotal;
				if (txtSchdSITotal != null)
				{
					txtSchdSITotal.TextChanged -= obj;
				}

				_txtSchdSITotal = value;
				txtSchdSITotal = _txtSchdSITotal;
				if (txtSchdSITotal != null)
				{
					txtSchdSITotal.TextChanged += obj;
				}
			}
		}
	}
}
