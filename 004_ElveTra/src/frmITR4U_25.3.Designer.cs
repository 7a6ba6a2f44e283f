using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using global::Microsoft.VisualBasic;
using global::Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4U_25 : Form
	{
		internal virtual SheetView sprTaxPayment_Sheet1
		{
			get
			{
				return _sprTaxPayment_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTaxPayment_Sheet1 = value;
			}
		}

		internal virtual Label Label280
		{
			get
			{
				return _Label280;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label280 = value;
			}
		}

		internal virtual Label Label279
		{
			get
			{
				return _Label279;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}

		internal virtual Label Label287
		{
			get
			{
				return _Label287;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label287 = value;
			}
		}

		internal virtual Label Label286
		{
			get
			{
				return _Label286;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}

		internal virtual Label Label96
		{
			get
			{
				return _Label96;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label96 = value;
			}
		}

		internal virtual Label Label289
		{
			get
			{
				return _Label289;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}

		internal virtual Label Label285
		{
			get
			{
				return _Label285;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label285 = value;
			}
		}

		internal virtual Label Label284
		{
			get
			{
				return _Label284;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label284 = value;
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

		internal virtual Label Label282
		{
			get
			{
				return _Label282;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}

		internal virtual Label Label281
		{
			get
			{
				return _Label281;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}

		internal virtual Label lblDITLogin
		{
			get
			{
				return _lblDITLogin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = lblDITLogin_Click;
				Label lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click -= value2;
				}
				_lblDITLogin = value;
				lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click += value2;
				}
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

		internal virtual TextBox txtGTO6Per
		{
			get
			{
				return _txtGTO6Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTO6Per_TextChanged;
				TextBox txtGTO6Per = _txtGTO6Per;
				if (txtGTO6Per != null)
				{
					txtGTO6Per.TextChanged -= value2;
				}
				_txtGTO6Per = value;
				txtGTO6Per = _txtGTO6Per;
				if (txtGTO6Per != null)
				{
					txtGTO6Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtGTO8Per
		{
			get
			{
				return _txtGTO8Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGTO6Per_TextChanged;
				TextBox txtGTO8Per = _txtGTO8Per;
				if (txtGTO8Per != null)
				{
					txtGTO8Per.TextChanged -= value2;
				}
				_txtGTO8Per = value;
				txtGTO8Per = _txtGTO8Per;
				if (txtGTO8Per != null)
				{
					txtGTO8Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotal44AD
		{
			get
			{
				return _txtTotal44AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotal44AE_TextChanged;
				EventHandler value3 = txtTotal44AD_TextChanged;
				TextBox txtTotal44AD = _txtTotal44AD;
				if (txtTotal44AD != null)
				{
					txtTotal44AD.TextChanged -= value2;
					txtTotal44AD.TextChanged -= value3;
				}
				_txtTotal44AD = value;
				txtTotal44AD = _txtTotal44AD;
				if (txtTotal44AD != null)
				{
					txtTotal44AD.TextChanged += value2;
					txtTotal44AD.TextChanged += value3;
				}
			}
		}

		internal virtual TextBox txtGTO44ADA
		{
			get
			{
				return _txtGTO44ADA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtGTO44ADA = value;
			}
		}

		internal virtual TextBox txt44ADA
		{
			get
			{
				return _txt44ADA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotal44AE_TextChanged;
				EventHandler value3 = txtTotal44AD_TextChanged;
				TextBox txt44ADA = _txt44ADA;
				if (txt44ADA != null)
				{
					txt44ADA.TextChanged -= value2;
					txt44ADA.TextChanged -= value3;
				}
				_txt44ADA = value;
				txt44ADA = _txt44ADA;
				if (txt44ADA != null)
				{
					txt44ADA.TextChanged += value2;
					txt44ADA.TextChanged += value3;
				}
			}
		}

		internal virtual Label Label118
		{
			get
			{
				return _Label118;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label118 = value;
			}
		}

		internal virtual Label Label109
		{
			get
			{
				return _Label109;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label109 = value;
			}
		}

		internal virtual Label Label108
		{
			get
			{
				return _Label108;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label108 = value;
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

		internal virtual TextBox txtTotalBP
		{
			get
			{
				return _txtTotalBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalBP_TextChanged;
				TextBox txtTotalBP = _txtTotalBP;
				if (txtTotalBP != null)
				{
					txtTotalBP.TextChanged -= value2;
				}
				_txtTotalBP = value;
				txtTotalBP = _txtTotalBP;
				if (txtTotalBP != null)
				{
					txtTotalBP.TextChanged += value2;
				}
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

		internal virtual Label Label128
		{
			get
			{
				return _Label128;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label128 = value;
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

		internal virtual Label Label130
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

		internal virtual TabPage TabPage10
		{
			get
			{
				return _TabPage10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage10 = value;
			}
		}

		internal virtual Label Label46
		{
			get
			{
				return _Label46;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label46 = value;
			}
		}

		internal virtual TextBox txtHPMuncipal
		{
			get
			{
				return _txtHPMuncipal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPRent_TextChanged;
				TextBox txtHPMuncipal = _txtHPMuncipal;
				if (txtHPMuncipal != null)
				{
					txtHPMuncipal.TextChanged -= value2;
				}
				_txtHPMuncipal = value;
				txtHPMuncipal = _txtHPMuncipal;
				if (txtHPMuncipal != null)
				{
					txtHPMuncipal.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtHPAnnu
		{
			get
			{
				return _txtHPAnnu;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPAnnu_TextChanged;
				TextBox txtHPAnnu = _txtHPAnnu;
				if (txtHPAnnu != null)
				{
					txtHPAnnu.TextChanged -= value2;
				}
				_txtHPAnnu = value;
				txtHPAnnu = _txtHPAnnu;
				if (txtHPAnnu != null)
				{
					txtHPAnnu.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtHP30
		{
			get
			{
				return _txtHP30;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPAnnu_TextChanged;
				TextBox txtHP = _txtHP30;
				if (txtHP != null)
				{
					txtHP.TextChanged -= value2;
				}
				_txtHP30 = value;
				txtHP = _txtHP30;
				if (txtHP != null)
				{
					txtHP.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtHpInterest
		{
			get
			{
				return _txtHpInterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPAnnu_TextChanged;
				TextBox txtHpInterest = _txtHpInterest;
				if (txtHpInterest != null)
				{
					txtHpInterest.TextChanged -= value2;
				}
				_txtHpInterest = value;
				txtHpInterest = _txtHpInterest;
				if (txtHpInterest != null)
				{
					txtHpInterest.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label136
		{
			get
			{
				return _Label136;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label136 = value;
			}
		}

		internal virtual Label Label137
		{
			get
			{
				return _Label137;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label137 = value;
			}
		}

		internal virtual Label Label138
		{
			get
			{
				return _Label138;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}

		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label139 = value;
			}
		}

		internal virtual Label Label140
		{
			get
			{
				return _Label140;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label140 = value;
			}
		}

		internal virtual TextBox txtHPRent
		{
			get
			{
				return _txtHPRent;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPRent_TextChanged;
				TextBox txtHPRent = _txtHPRent;
				if (txtHPRent != null)
				{
					txtHPRent.TextChanged -= value2;
				}
				_txtHPRent = value;
				txtHPRent = _txtHPRent;
				if (txtHPRent != null)
				{
					txtHPRent.TextChanged += value2;
				}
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

		internal virtual TextBox txtInterest234F
		{
			get
			{
				return _txtInterest234F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtInterest234A_TextChanged;
				TextBox txtInterest234F = _txtInterest234F;
				if (txtInterest234F != null)
				{
					txtInterest234F.TextChanged -= value2;
				}
				_txtInterest234F = value;
				txtInterest234F = _txtInterest234F;
				if (txtInterest234F != null)
				{
					txtInterest234F.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label30
		{
			get
			{
				return _Label30;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label30 = value;
			}
		}

		internal virtual TextBox txtTotTxplsIntrst
		{
			get
			{
				return _txtTotTxplsIntrst;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotTxplsIntrst_TextChanged;
				TextBox txtTotTxplsIntrst = _txtTotTxplsIntrst;
				if (txtTotTxplsIntrst != null)
				{
					txtTotTxplsIntrst.TextChanged -= value2;
				}
				_txtTotTxplsIntrst = value;
				txtTotTxplsIntrst = _txtTotTxplsIntrst;
				if (txtTotTxplsIntrst != null)
				{
					txtTotTxplsIntrst.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label45
		{
			get
			{
				return _Label45;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}

		internal virtual TabPage TabPage11
		{
			get
			{
				return _TabPage11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage11 = value;
			}
		}

		internal virtual Label Label148
		{
			get
			{
				return _Label148;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label148 = value;
			}
		}

		internal virtual Label Label146
		{
			get
			{
				return _Label146;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label146 = value;
			}
		}

		internal virtual Label Label145
		{
			get
			{
				return _Label145;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label145 = value;
			}
		}

		internal virtual Label Label144
		{
			get
			{
				return _Label144;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label144 = value;
			}
		}

		internal virtual Label Label143
		{
			get
			{
				return _Label143;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label143 = value;
			}
		}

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

		internal virtual Label Label112
		{
			get
			{
				return _Label112;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label112 = value;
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

		internal virtual Label Label147
		{
			get
			{
				return _Label147;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label147 = value;
			}
		}

		internal virtual TextBox txtFinSecured
		{
			get
			{
				return _txtFinSecured;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtFinPartner_TextChanged;
				TextBox txtFinSecured = _txtFinSecured;
				if (txtFinSecured != null)
				{
					txtFinSecured.TextChanged -= value2;
				}
				_txtFinSecured = value;
				txtFinSecured = _txtFinSecured;
				if (txtFinSecured != null)
				{
					txtFinSecured.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtFinUnsecured
		{
			get
			{
				return _txtFinUnsecured;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtFinPartner_TextChanged;
				TextBox txtFinUnsecured = _txtFinUnsecured;
				if (txtFinUnsecured != null)
				{
					txtFinUnsecured.TextChanged -= value2;
				}
				_txtFinUnsecured = value;
				txtFinUnsecured = _txtFinUnsecured;
				if (txtFinUnsecured != null)
				{
					txtFinUnsecured.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtFinAdvance
		{
			get
			{
				return _txtFinAdvance;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtFinPartner_TextChanged;
				TextBox txtFinAdvance = _txtFinAdvance;
				if (txtFinAdvance != null)
				{
					txtFinAdvance.TextChanged -= value2;
				}
				_txtFinAdvance = value;
				txtFinAdvance = _txtFinAdvance;
				if (txtFinAdvance != null)
				{
					txtFinAdvance.TextChanged += value2;
				}
			}
		}
	}
}
