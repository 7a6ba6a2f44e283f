using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_26 : Form
	{
		internal virtual TextBox txtNormalRateTax
		{
			get
			{
				return this._txtNormalRateTax;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtNormalRateTax_TextChanged);
				TextBox textBox = this._txtNormalRateTax;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtNormalRateTax = value;
				textBox = this._txtNormalRateTax;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}

		internal virtual Label Label86
		{
			get
			{
				return this._Label86;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label86 = value;
			}
		}
		
		internal virtual TextBox txtSurcharge
		{
			get
			{
				return this._txtSurcharge;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtSurcharge_TextChanged);
				TextBox textBox = this._txtSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtSurcharge = value;
				textBox = this._txtSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}

		internal virtual Label Label87
		{
			get
			{
				return this._Label87;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label87 = value;
			}
		}
		
		internal virtual Label Label227
		{
			get
			{
				return this._Label227;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label227 = value;
			}
		}
		
		internal virtual Label Label88
		{
			get
			{
				return this._Label88;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label88 = value;
			}
		}
		
		internal virtual Label Label89
		{
			get
			{
				return this._Label89;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label89 = value;
			}
		}
		
		internal virtual Label Label90
		{
			get
			{
				return this._Label90;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label90 = value;
			}
		}
		
		internal virtual TextBox txtRefund
		{
			get
			{
				return this._txtRefund;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler refundHandler = new EventHandler(this.txtRefund_TextChanged);
				EventHandler netTaxHandler = new EventHandler(this.txtNetTaxpay115TD_TextChanged);
				TextBox textBox = this._txtRefund;
				if (textBox != null)
				{
					textBox.TextChanged -= refundHandler;
					textBox.TextChanged -= netTaxHandler;
				}
				this._txtRefund = value;
				textBox = this._txtRefund;
				if (textBox != null)
				{
					textBox.TextChanged += refundHandler;
					textBox.TextChanged += netTaxHandler;
				}
			}
		}
		
		internal virtual TextBox txtTaxPayable
		{
			get
			{
				return this._txtTaxPayable;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTaxPayable_TextChanged);
				TextBox textBox = this._txtTaxPayable;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTaxPayable = value;
				textBox = this._txtTaxPayable;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtTotalTaxesPaid
		{
			get
			{
				return this._txtTotalTaxesPaid;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTotalTaxesPaid_TextChanged);
				TextBox textBox = this._txtTotalTaxesPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTotalTaxesPaid = value;
				textBox = this._txtTotalTaxesPaid;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtSATaxPaid
		{
			get
			{
				return this._txtSATaxPaid;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtSATaxPaid_TextChanged);
				TextBox textBox = this._txtSATaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtSATaxPaid = value;
				textBox = this._txtSATaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label92
		{
			get
			{
				return this._Label92;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label92 = value;
			}
		}
		
		internal virtual TextBox txtTDSPaid
		{
			get
			{
				return this._txtTDSPaid;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTDSPaid_TextChanged);
				TextBox textBox = this._txtTDSPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTDSPaid = value;
				textBox = this._txtTDSPaid;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label93
		{
			get
			{
				return this._Label93;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label93 = value;
			}
		}
		
		internal virtual TextBox txtAdvTaxPaid
		{
			get
			{
				return this._txtAdvTaxPaid;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtAdvTaxPaid_TextChanged);
				TextBox textBox = this._txtAdvTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtAdvTaxPaid = value;
				textBox = this._txtAdvTaxPaid;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label94
		{
			get
			{
				return this._Label94;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label94 = value;
			}
		}
		
		internal virtual TextBox txtAggregateLiability
		{
			get
			{
				return this._txtAggregateLiability;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtAggregateLiability_TextChanged);
				TextBox textBox = this._txtAggregateLiability;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtAggregateLiability = value;
				textBox = this._txtAggregateLiability;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtTotalInterest
		{
			get
			{
				return this._txtTotalInterest;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTotalInterest_TextChanged);
				TextBox textBox = this._txtTotalInterest;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTotalInterest = value;
				textBox = this._txtTotalInterest;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label95
		{
			get
			{
				return this._Label95;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label95 = value;
			}
		}
		
		internal virtual TextBox txtRelief90
		{
			get
			{
				return this._txtRelief90;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtRelief90_TextChanged);
				TextBox textBox = this._txtRelief90;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtRelief90 = value;
				textBox = this._txtRelief90;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtRelief91
		{
			get
			{
				return this._txtRelief91;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtRelief90_TextChanged);
				TextBox textBox = this._txtRelief91;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtRelief91 = value;
				textBox = this._txtRelief91;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtSplRateTax
		{
			get
			{
				return this._txtSplRateTax;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtSplRateTax_TextChanged);
				TextBox textBox = this._txtSplRateTax;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtSplRateTax = value;
				textBox = this._txtSplRateTax;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label107
		{
			get
			{
				return this._Label107;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label107 = value;
			}
		}
		
		internal virtual Label Label106
		{
			get
			{
				return this._Label106;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label106 = value;
			}
		}
		
		internal virtual TextBox txtTaxPayableOnTotalIncome
		{
			get
			{
				return this._txtTaxPayableOnTotalIncome;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTaxPayableOnTotalIncome_TextChanged);
				TextBox textBox = this._txtTaxPayableOnTotalIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTaxPayableOnTotalIncome = value;
				textBox = this._txtTaxPayableOnTotalIncome;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label105
		{
			get
			{
				return this._Label105;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label105 = value;
			}
		}
		
		internal virtual TextBox txtEduCess
		{
			get
			{
				return this._txtEduCess;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtEduCess_TextChanged);
				TextBox textBox = this._txtEduCess;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtEduCess = value;
				textBox = this._txtEduCess;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label104
		{
			get
			{
				return this._Label104;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label104 = value;
			}
		}
		
		internal virtual TextBox txtGrossTaxLiability
		{
			get
			{
				return this._txtGrossTaxLiability;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtGrossTaxLiability_TextChanged);
				TextBox textBox = this._txtGrossTaxLiability;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtGrossTaxLiability = value;
				textBox = this._txtGrossTaxLiability;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label103
		{
			get
			{
				return this._Label103;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label103 = value;
			}
		}
		
		internal virtual TextBox txtTotalRelief
		{
			get
			{
				return this._txtTotalRelief;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTaxPayable115JD_TextChanged);
				TextBox textBox = this._txtTotalRelief;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtTotalRelief = value;
				textBox = this._txtTotalRelief;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label99
		{
			get
			{
				return this._Label99;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label99 = value;
			}
		}
		
		internal virtual TextBox txtNetTaxLiability
		{
			get
			{
				return this._txtNetTaxLiability;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtNetTaxLiability_TextChanged);
				TextBox textBox = this._txtNetTaxLiability;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtNetTaxLiability = value;
				textBox = this._txtNetTaxLiability;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual Label Label98
		{
			get
			{
				return this._Label98;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label98 = value;
			}
		}
		
		internal virtual Label Label97
		{
			get
			{
				return this._Label97;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label97 = value;
			}
		}
		
		internal virtual Label Label141
		{
			get
			{
				return this._Label141;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label141 = value;
			}
		}
		
		internal virtual Label Label275
		{
			get
			{
				return this._Label275;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label275 = value;
			}
		}
		
		internal virtual Label Label276
		{
			get
			{
				return this._Label276;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label276 = value;
			}
		}
		
		internal virtual Label Label21
		{
			get
			{
				return this._Label21;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label21 = value;
			}
		}
		
		internal virtual MaskedTextBox mskFormDate
		{
			get
			{
				return this._mskFormDate;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._mskFormDate = value;
			}
		}
		
		internal virtual Label Label62
		{
			get
			{
				return this._Label62;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label62 = value;
			}
		}
		
		internal virtual TextBox txtVerificationPAN
		{
			get
			{
				return this._txtVerificationPAN;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtVerificationPAN = value;
			}
		}
		
		internal virtual TextBox txtFatherName
		{
			get
			{
				return this._txtFatherName;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtFatherName = value;
			}
		}
		
		internal virtual TextBox txtFullName
		{
			get
			{
				return this._txtFullName;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtFullName = value;
			}
		}
		
		internal virtual Label Label131
		{
			get
			{
				return this._Label131;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label131 = value;
			}
		}
		
		internal virtual Label Label122
		{
			get
			{
				return this._Label122;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label122 = value;
			}
		}
		
		internal virtual Label Label123
		{
			get
			{
				return this._Label123;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label123 = value;
			}
		}
		
		internal virtual Label Label129
		{
			get
			{
				return this._Label129;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label129 = value;
			}
		}
		
		internal virtual TabPage TabPage5
		{
			get
			{
				return this._TabPage5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._TabPage5 = value;
			}
		}
		
		internal virtual TextBox txTownedPropertyValue
		{
			get
			{
				return this._txTownedPropertyValue;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txTownedPropertyValue = value;
			}
		}
		
		internal virtual Label Label65
		{
			get
			{
				return this._Label65;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label65 = value;
			}
		}
		
		internal virtual Button cmdDetailsOfCoOwner
		{
			get
			{
				return this._cmdDetailsOfCoOwner;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.cmdDetailsOfCoOwner_Click);
				Button button = this._cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click -= handler;
				}
				this._cmdDetailsOfCoOwner = value;
				button = this._cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click += handler;
				}
			}
		}
		
		internal virtual Label Label137
		{
			get
			{
				return this._Label137;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label137 = value;
			}
		}
		
		internal virtual Label Label138
		{
			get
			{
				return this._Label138;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label138 = value;
			}
		}
		
		internal virtual Label Label140
		{
			get
			{
				return this._Label140;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label140 = value;
			}
		}
		
		internal virtual TextBox txtRentEarlierYear
		{
			get
			{
				return this._txtRentEarlierYear;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtTotalHousePropIncome_TextChanged);
				TextBox textBox = this._txtRentEarlierYear;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtRentEarlierYear = value;
				textBox = this._txtRentEarlierYear;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtHousePropIncome
		{
			get
			{
				return this._txtHousePropIncome;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = new EventHandler(this.txtHousePropIncome_TextChanged);
				TextBox textBox = this._txtHousePropIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= handler;
				}
				this._txtHousePropIncome = value;
				textBox = this._txtHousePropIncome;
				if (textBox != null)
				{
					textBox.TextChanged += handler;
				}
			}
		}
		
		internal virtual TextBox txtTotalInterestPayable
		{
			get
			{
				return this._txtTotalInterestPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtTotalInterestPayable = value;
			}
		}
	}
}
