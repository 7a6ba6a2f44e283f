using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		private System.Windows.Forms.Label _Label83;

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

		private System.Windows.Forms.TextBox _txtdeemedEducation;

		internal virtual TextBox txtdeemedEducation
		{
			get
			{
				return _txtdeemedEducation;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtdeemedEducation = _txtdeemedEducation;
				if (withEventsField__txtdeemedEducation != null)
				{
					withEventsField__txtdeemedEducation.TextChanged -= txtdeemedIncome_TextChanged;
				}

				_txtdeemedEducation = value;
				withEventsField__txtdeemedEducation = _txtdeemedEducation;
				if (withEventsField__txtdeemedEducation != null)
				{
					withEventsField__txtdeemedEducation.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label84;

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

		private System.Windows.Forms.TextBox _txtDeemedSurcharge;

		internal virtual TextBox txtDeemedSurcharge
		{
			get
			{
				return _txtDeemedSurcharge;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtDeemedSurcharge = _txtDeemedSurcharge;
				if (withEventsField__txtDeemedSurcharge != null)
				{
					withEventsField__txtDeemedSurcharge.TextChanged -= txtdeemedIncome_TextChanged;
				}

				_txtDeemedSurcharge = value;
				withEventsField__txtDeemedSurcharge = _txtDeemedSurcharge;
				if (withEventsField__txtDeemedSurcharge != null)
				{
					withEventsField__txtDeemedSurcharge.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtdeemedIncome;

		internal virtual TextBox txtdeemedIncome
		{
			get
			{
				return _txtdeemedIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtdeemedIncome = _txtdeemedIncome;
				if (withEventsField__txtdeemedIncome != null)
				{
					withEventsField__txtdeemedIncome.TextChanged -= txtdeemedIncome_TextChanged;
				}

				_txtdeemedIncome = value;
				withEventsField__txtdeemedIncome = _txtdeemedIncome;
				if (withEventsField__txtdeemedIncome != null)
				{
					withEventsField__txtdeemedIncome.TextChanged += txtdeemedIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label254;

		internal virtual Label Label254
		{
			get
			{
				return _Label254;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label254 = value;
			}
		}

		private System.Windows.Forms.Label _Label85;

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

		private System.Windows.Forms.TextBox _txtTCSPaid;

		internal virtual TextBox txtTCSPaid
		{
			get
			{
				return _txtTCSPaid;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTCSPaid = _txtTCSPaid;
				if (withEventsField__txtTCSPaid != null)
				{
					withEventsField__txtTCSPaid.TextChanged -= txtTCSPaid_TextChanged;
				}

				_txtTCSPaid = value;
				withEventsField__txtTCSPaid = _txtTCSPaid;
				if (withEventsField__txtTCSPaid != null)
				{
					withEventsField__txtTCSPaid.TextChanged += txtTCSPaid_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label162;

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

		private System.Windows.Forms.TextBox _txtNormalRateTax;

		internal virtual TextBox txtNormalRateTax
		{
			get
			{
				return _txtNormalRateTax;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtNormalRateTax = _txtNormalRateTax;
				if (withEventsField__txtNormalRateTax != null)
				{
					withEventsField__txtNormalRateTax.TextChanged -= txtNormalRateTax_TextChanged;
				}

				_txtNormalRateTax = value;
				withEventsField__txtNormalRateTax = _txtNormalRateTax;
				if (withEventsField__txtNormalRateTax != null)
				{
					withEventsField__txtNormalRateTax.TextChanged += txtNormalRateTax_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label86;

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

		private System.Windows.Forms.TextBox _txtSurcharge;

		internal virtual TextBox txtSurcharge
		{
			get
			{
				return _txtSurcharge;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtSurcharge = _txtSurcharge;
				if (withEventsField__txtSurcharge != null)
				{
					withEventsField__txtSurcharge.TextChanged -= txtSurcharge_TextChanged;
				}

				_txtSurcharge = value;
				withEventsField__txtSurcharge = _txtSurcharge;
				if (withEventsField__txtSurcharge != null)
				{
					withEventsField__txtSurcharge.TextChanged += txtSurcharge_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label87;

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

		private System.Windows.Forms.Label _Label227;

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

		private System.Windows.Forms.Label _Label88;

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

		private System.Windows.Forms.Label _Label89;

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

		private System.Windows.Forms.Label _Label90;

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

		private System.Windows.Forms.TextBox _txtRefund;

		internal virtual TextBox txtRefund
		{
			get
			{
				return _txtRefund;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtRefund = _txtRefund;
				if (withEventsField__txtRefund != null)
				{
					withEventsField__txtRefund.TextChanged -= txtRefund_TextChanged;
					withEventsField__txtRefund.TextChanged -= txtNetTaxpay115TD_TextChanged;
				}

				_txtRefund = value;
				withEventsField__txtRefund = _txtRefund;
				if (withEventsField__txtRefund != null)
				{
					withEventsField__txtRefund.TextChanged += txtRefund_TextChanged;
					withEventsField__txtRefund.TextChanged += txtNetTaxpay115TD_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtTaxPayable;

		internal virtual TextBox txtTaxPayable
		{
			get
			{
				return _txtTaxPayable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTaxPayable = _txtTaxPayable;
				if (withEventsField__txtTaxPayable != null)
				{
					withEventsField__txtTaxPayable.TextChanged -= txtTaxPayable_TextChanged;
				}

				_txtTaxPayable = value;
				withEventsField__txtTaxPayable = _txtTaxPayable;
				if (withEventsField__txtTaxPayable != null)
				{
					withEventsField__txtTaxPayable.TextChanged += txtTaxPayable_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtTotalTaxesPaid;

		internal virtual TextBox txtTotalTaxesPaid
		{
			get
			{
				return _txtTotalTaxesPaid;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (withEventsField__txtTotalTaxesPaid != null)
				{
					withEventsField__txtTotalTaxesPaid.TextChanged -= txtTotalTaxesPaid_TextChanged;
				}

				_txtTotalTaxesPaid = value;
				withEventsField__txtTotalTaxesPaid = _txtTotalTaxesPaid;
				if (withEventsField__txtTotalTaxesPaid != null)
				{
					withEventsField__txtTotalTaxesPaid.TextChanged += txtTotalTaxesPaid_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtSATaxPaid;

		internal virtual TextBox txtSATaxPaid
		{
			get
			{
				return _txtSATaxPaid;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtSATaxPaid = _txtSATaxPaid;
				if (withEventsField__txtSATaxPaid != null)
				{
					withEventsField__txtSATaxPaid.TextChanged -= txtSATaxPaid_TextChanged;
				}

				_txtSATaxPaid = value;
				withEventsField__txtSATaxPaid = _txtSATaxPaid;
				if (withEventsField__txtSATaxPaid != null)
				{
					withEventsField__txtSATaxPaid.TextChanged += txtSATaxPaid_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label92;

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

		private System.Windows.Forms.TextBox _txtTDSPaid;

		internal virtual TextBox txtTDSPaid
		{
			get
			{
				return _txtTDSPaid;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTDSPaid = _txtTDSPaid;
				if (withEventsField__txtTDSPaid != null)
				{
					withEventsField__txtTDSPaid.TextChanged -= txtTDSPaid_TextChanged;
				}

				_txtTDSPaid = value;
				withEventsField__txtTDSPaid = _txtTDSPaid;
				if (withEventsField__txtTDSPaid != null)
				{
					withEventsField__txtTDSPaid.TextChanged += txtTDSPaid_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label93;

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

		private System.Windows.Forms.TextBox _txtAdvTaxPaid;

		internal virtual TextBox txtAdvTaxPaid
		{
			get
			{
				return _txtAdvTaxPaid;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtAdvTaxPaid = _txtAdvTaxPaid;
				if (withEventsField__txtAdvTaxPaid != null)
				{
					withEventsField__txtAdvTaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
				}

				_txtAdvTaxPaid = value;
				withEventsField__txtAdvTaxPaid = _txtAdvTaxPaid;
				if (withEventsField__txtAdvTaxPaid != null)
				{
					withEventsField__txtAdvTaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label94;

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

		private System.Windows.Forms.TextBox _txtAggregateLiability;

		internal virtual TextBox txtAggregateLiability
		{
			get
			{
				return _txtAggregateLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtAggregateLiability = _txtAggregateLiability;
				if (withEventsField__txtAggregateLiability != null)
				{
					withEventsField__txtAggregateLiability.TextChanged -= txtAggregateLiability_TextChanged;
				}

				_txtAggregateLiability = value;
				withEventsField__txtAggregateLiability = _txtAggregateLiability;
				if (withEventsField__txtAggregateLiability != null)
				{
					withEventsField__txtAggregateLiability.TextChanged += txtAggregateLiability_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtTotalInterest;

		internal virtual TextBox txtTotalInterest
		{
			get
			{
				return _txtTotalInterest;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTotalInterest = _txtTotalInterest;
				if (withEventsField__txtTotalInterest != null)
				{
					withEventsField__txtTotalInterest.TextChanged -= txtTotalInterest_TextChanged;
				}

				_txtTotalInterest = value;
				withEventsField__txtTotalInterest = _txtTotalInterest;
				if (withEventsField__txtTotalInterest != null)
				{
					withEventsField__txtTotalInterest.TextChanged += txtTotalInterest_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label95;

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

		private System.Windows.Forms.TextBox _txtRelief90;

		internal virtual TextBox txtRelief90
		{
			get
			{
				return _txtRelief90;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtRelief90 = _txtRelief90;
				if (withEventsField__txtRelief90 != null)
				{
					withEventsField__txtRelief90.TextChanged -= txtRelief90_TextChanged;
				}

				_txtRelief90 = value;
				withEventsField__txtRelief90 = _txtRelief90;
				if (withEventsField__txtRelief90 != null)
				{
					withEventsField__txtRelief90.TextChanged += txtRelief90_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtRelief91;

		internal virtual TextBox txtRelief91
		{
			get
			{
				return _txtRelief91;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtRelief91 = _txtRelief91;
				if (withEventsField__txtRelief91 != null)
				{
					withEventsField__txtRelief91.TextChanged -= txtRelief90_TextChanged;
				}

				_txtRelief91 = value;
				withEventsField__txtRelief91 = _txtRelief91;
				if (withEventsField__txtRelief91 != null)
				{
					withEventsField__txtRelief91.TextChanged += txtRelief90_TextChanged;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtSplRateTax;

		internal virtual TextBox txtSplRateTax
		{
			get
			{
				return _txtSplRateTax;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtSplRateTax = _txtSplRateTax;
				if (withEventsField__txtSplRateTax != null)
				{
					withEventsField__txtSplRateTax.TextChanged -= txtSplRateTax_TextChanged;
				}

				_txtSplRateTax = value;
				withEventsField__txtSplRateTax = _txtSplRateTax;
				if (withEventsField__txtSplRateTax != null)
				{
					withEventsField__txtSplRateTax.TextChanged += txtSplRateTax_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label107;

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

		private System.Windows.Forms.Label _Label106;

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

		private System.Windows.Forms.TextBox _txtTaxPayableOnTotalIncome;

		internal virtual TextBox txtTaxPayableOnTotalIncome
		{
			get
			{
				return _txtTaxPayableOnTotalIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (withEventsField__txtTaxPayableOnTotalIncome != null)
				{
					withEventsField__txtTaxPayableOnTotalIncome.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
				}

				_txtTaxPayableOnTotalIncome = value;
				withEventsField__txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
				if (withEventsField__txtTaxPayableOnTotalIncome != null)
				{
					withEventsField__txtTaxPayableOnTotalIncome.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label105;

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

		private System.Windows.Forms.TextBox _txtEduCess;

		internal virtual TextBox txtEduCess
		{
			get
			{
				return _txtEduCess;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtEduCess = _txtEduCess;
				if (withEventsField__txtEduCess != null)
				{
					withEventsField__txtEduCess.TextChanged -= txtEduCess_TextChanged;
				}

				_txtEduCess = value;
				withEventsField__txtEduCess = _txtEduCess;
				if (withEventsField__txtEduCess != null)
				{
					withEventsField__txtEduCess.TextChanged += txtEduCess_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label104;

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

		private System.Windows.Forms.TextBox _txtGrossTaxLiability;

		internal virtual TextBox txtGrossTaxLiability
		{
			get
			{
				return _txtGrossTaxLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtGrossTaxLiability = _txtGrossTaxLiability;
				if (withEventsField__txtGrossTaxLiability != null)
				{
					withEventsField__txtGrossTaxLiability.TextChanged -= txtGrossTaxLiability_TextChanged;
				}

				_txtGrossTaxLiability = value;
				withEventsField__txtGrossTaxLiability = _txtGrossTaxLiability;
				if (withEventsField__txtGrossTaxLiability != null)
				{
					withEventsField__txtGrossTaxLiability.TextChanged += txtGrossTaxLiability_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label103;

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

		private System.Windows.Forms.TextBox _txtTotalRelief;

		internal virtual TextBox txtTotalRelief
		{
			get
			{
				return _txtTotalRelief;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtTotalRelief = _txtTotalRelief;
				if (withEventsField__txtTotalRelief != null)
				{
					withEventsField__txtTotalRelief.TextChanged -= txtTaxPayable115JD_TextChanged;
				}

				_txtTotalRelief = value;
				withEventsField__txtTotalRelief = _txtTotalRelief;
				if (withEventsField__txtTotalRelief != null)
				{
					withEventsField__txtTotalRelief.TextChanged += txtTaxPayable115JD_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label99;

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

		private System.Windows.Forms.TextBox _txtNetTaxLiability;

		internal virtual TextBox txtNetTaxLiability
		{
			get
			{
				return _txtNetTaxLiability;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField__txtNetTaxLiability = _txtNetTaxLiability;
				if (withEventsField__txtNetTaxLiability != null)
				{
					withEventsField__txtNetTaxLiability.TextChanged -= txtNetTaxLiability_TextChanged;
				}

				_txtNetTaxLiability = value;
				withEventsField__txtNetTaxLiability = _txtNetTaxLiability;
				if (withEventsField__txtNetTaxLiability != null)
				{
					withEventsField__txtNetTaxLiability.TextChanged += txtNetTaxLiability_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label98;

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

		private System.Windows.Forms.Label _Label97;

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

		private System.Windows.Forms.Label _Label141;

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

		private System.Windows.Forms.Label _Label275;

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

		private System.Windows.Forms.Label _Label276;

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

		private System.Windows.Forms.Label _Label21;

		internal virtual Label Label21
		{
			get
			{
				return _Label21;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label21 = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskFormDate;

		internal virtual MaskedTextBox mskFormDate
		{
			get
			{
				return _mskFormDate;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskFormDate = value;
			}
		}

		private System.Windows.Forms.Label _Label62;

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

		private System.Windows.Forms.TextBox _txtVerificationPAN;

		internal virtual TextBox txtVerificationPAN
		{
			get
			{
				return _txtVerificationPAN;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtVerificationPAN = value;
			}
		}

		private System.Windows.Forms.TextBox _txtFatherName;

		internal virtual TextBox txtFatherName
		{
			get
			{
				return _txtFatherName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFatherName = value;
			}
		}

		private System.Windows.Forms.TextBox _txtFullName;

		internal virtual TextBox txtFullName
		{
			get
			{
				return _txtFullName;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFullName = value;
			}
		}

		private System.Windows.Forms.Label _Label131;

		internal virtual Label Label131
		{
			get
			{
				return _Label131;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label131 = value;
			}
		}

		private System.Windows.Forms.Label _Label122;

		internal virtual Label Label122
		{
			get
			{
				return _Label122;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label122 = value;
			}
		}

		private System.Windows.Forms.Label _Label123;

		internal virtual Label Label123
		{
			get
			{
				return _Label123;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label123 = value;
			}
		}

		private System.Windows.Forms.Label _Label129;

		internal virtual Label Label129
		{
			get
			{
				return _Label129;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label129 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage5;

		internal virtual TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}
	}
}
