using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		[AccessedThroughProperty("txtLossesOfCrYear")]
		private TextBox _txtLossesOfCrYear;

		[AccessedThroughProperty("Label61")]
		private Label _Label61;

		[AccessedThroughProperty("Label59")]
		private Label _Label59;

		[AccessedThroughProperty("Label34")]
		private Label _Label34;

		[AccessedThroughProperty("txtSTGCAppRate")]
		private TextBox _txtSTGCAppRate;

		[AccessedThroughProperty("Label222")]
		private Label _Label222;

		[AccessedThroughProperty("Label36")]
		private Label _Label36;

		[AccessedThroughProperty("Label44")]
		private Label _Label44;

		[AccessedThroughProperty("Label45")]
		private Label _Label45;

		[AccessedThroughProperty("Label46")]
		private Label _Label46;

		[AccessedThroughProperty("Label47")]
		private Label _Label47;

		[AccessedThroughProperty("Label48")]
		private Label _Label48;

		[AccessedThroughProperty("Label49")]
		private Label _Label49;

		[AccessedThroughProperty("txtAgriIncome")]
		private TextBox _txtAgriIncome;

		[AccessedThroughProperty("Label50")]
		private Label _Label50;

		[AccessedThroughProperty("txtSchSITotalIncome")]
		private TextBox _txtSchSITotalIncome;

		[AccessedThroughProperty("txtHPIncome")]
		private TextBox _txtHPIncome;

		[AccessedThroughProperty("txtBalanceTotalIncome")]
		private TextBox _txtBalanceTotalIncome;

		[AccessedThroughProperty("txtSTCG15Per")]
		private TextBox _txtSTCG15Per;

		[AccessedThroughProperty("txtSTCG30Per")]
		private TextBox _txtSTCG30Per;

		[AccessedThroughProperty("txtSplIncome")]
		private TextBox _txtSplIncome;

		[AccessedThroughProperty("txtTotalSTCG")]
		private TextBox _txtTotalSTCG;

		[AccessedThroughProperty("txtGrossTotalIncome")]
		private TextBox _txtGrossTotalIncome;

		[AccessedThroughProperty("txtLTCG15Per")]
		private TextBox _txtLTCG15Per;

		[AccessedThroughProperty("txtBfLossesSetOff")]
		private TextBox _txtBfLossesSetOff;

		[AccessedThroughProperty("txtLTCG20Per")]
		private TextBox _txtLTCG20Per;

		[AccessedThroughProperty("txtBalanceAftSetOff")]
		private TextBox _txtBalanceAftSetOff;

		[AccessedThroughProperty("txtLTCG")]
		private TextBox _txtLTCG;

		[AccessedThroughProperty("txtLossesOfCurrentYear")]
		private TextBox _txtLossesOfCurrentYear;

		[AccessedThroughProperty("txtTotalOtherSourceIncome")]
		private TextBox _txtTotalOtherSourceIncome;

		[AccessedThroughProperty("txtRaceHorseIncome")]
		private TextBox _txtRaceHorseIncome;

		[AccessedThroughProperty("txtCGIncome")]
		private TextBox _txtCGIncome;

		[AccessedThroughProperty("txtIncSplRate")]
		private TextBox _txtIncSplRate;

		[AccessedThroughProperty("Label37")]
		private Label _Label37;

		[AccessedThroughProperty("txtOtherIncome")]
		private TextBox _txtOtherIncome;

		[AccessedThroughProperty("Label38")]
		private Label _Label38;

		[AccessedThroughProperty("Label39")]
		private Label _Label39;

		[AccessedThroughProperty("Label40")]
		private Label _Label40;

		[AccessedThroughProperty("Label60")]
		private Label _Label60;

		[AccessedThroughProperty("Label41")]
		private Label _Label41;

		[AccessedThroughProperty("Label42")]
		private Label _Label42;

		[AccessedThroughProperty("Label58")]
		private Label _Label58;

		[AccessedThroughProperty("Label43")]
		private Label _Label43;

		[AccessedThroughProperty("Label57")]
		private Label _Label57;

		[AccessedThroughProperty("Label51")]
		private Label _Label51;

		[AccessedThroughProperty("Label56")]
		private Label _Label56;

		[AccessedThroughProperty("Label52")]
		private Label _Label52;

		[AccessedThroughProperty("Label55")]
		private Label _Label55;

		[AccessedThroughProperty("Label53")]
		private Label _Label53;

		[AccessedThroughProperty("Label54")]
		private Label _Label54;

		[AccessedThroughProperty("TabPage3")]
		private TabPage _TabPage3;

		[AccessedThroughProperty("txtTaxPayable115JD")]
		private TextBox _txtTaxPayable115JD;

		[AccessedThroughProperty("Label80")]
		private Label _Label80;

		[AccessedThroughProperty("txtTaxPaid115JD")]
		private TextBox _txtTaxPaid115JD;

		[AccessedThroughProperty("Label81")]
		private Label _Label81;

		[AccessedThroughProperty("txtGrossTaxPayable")]
		private TextBox _txtGrossTaxPayable;

		[AccessedThroughProperty("Label82")]
		private Label _Label82;

		[AccessedThroughProperty("txtdeemedTax")]
		private TextBox _txtdeemedTax;

		internal virtual TextBox txtLossesOfCrYear
		{
			get
			{
				return _txtLossesOfCrYear;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLossesOfCrYear = value;
			}
		}

		internal virtual Label Label61
		{
			get
			{
				return _Label61;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label61 = value;
			}
		}

		internal virtual Label Label59
		{
			get
			{
				return _Label59;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label59 = value;
			}
		}

		internal virtual Label Label34
		{
			get
			{
				return _Label34;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label34 = value;
			}
		}

		internal virtual TextBox txtSTGCAppRate
		{
			get
			{
				return _txtSTGCAppRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSTGCAppRate_TextChanged;
				TextBox txtSTGCAppRate = _txtSTGCAppRate;
				if (txtSTGCAppRate != null)
				{
					txtSTGCAppRate.TextChanged -= value2;
				}
				_txtSTGCAppRate = value;
				txtSTGCAppRate = _txtSTGCAppRate;
				if (txtSTGCAppRate != null)
				{
					txtSTGCAppRate.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label222
		{
			get
			{
				return _Label222;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label222 = value;
			}
		}

		internal virtual Label Label36
		{
			get
			{
				return _Label36;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}

		internal virtual Label Label44
		{
			get
			{
				return _Label44;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label44 = value;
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

		internal virtual Label Label47
		{
			get
			{
				return _Label47;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label47 = value;
			}
		}

		internal virtual Label Label48
		{
			get
			{
				return _Label48;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}

		internal virtual Label Label49
		{
			get
			{
				return _Label49;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}

		internal virtual TextBox txtAgriIncome
		{
			get
			{
				return _txtAgriIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAgriIncome = value;
			}
		}

		internal virtual Label Label50
		{
			get
			{
				return _Label50;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}

		internal virtual TextBox txtSchSITotalIncome
		{
			get
			{
				return _txtSchSITotalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSchSITotalIncome_TextChanged;
				TextBox txtSchSITotalIncome = _txtSchSITotalIncome;
				if (txtSchSITotalIncome != null)
				{
					txtSchSITotalIncome.TextChanged -= value2;
				}
				_txtSchSITotalIncome = value;
				txtSchSITotalIncome = _txtSchSITotalIncome;
				if (txtSchSITotalIncome != null)
				{
					txtSchSITotalIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtHPIncome
		{
			get
			{
				return _txtHPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtHPIncome_TextChanged;
				TextBox txtHPIncome = _txtHPIncome;
				if (txtHPIncome != null)
				{
					txtHPIncome.TextChanged -= value2;
				}
				_txtHPIncome = value;
				txtHPIncome = _txtHPIncome;
				if (txtHPIncome != null)
				{
					txtHPIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtBalanceTotalIncome
		{
			get
			{
				return _txtBalanceTotalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtBalanceTotalIncome_TextChanged;
				TextBox txtBalanceTotalIncome = _txtBalanceTotalIncome;
				if (txtBalanceTotalIncome != null)
				{
					txtBalanceTotalIncome.TextChanged -= value2;
				}
				_txtBalanceTotalIncome = value;
				txtBalanceTotalIncome = _txtBalanceTotalIncome;
				if (txtBalanceTotalIncome != null)
				{
					txtBalanceTotalIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSTCG15Per
		{
			get
			{
				return _txtSTCG15Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSTGCAppRate_TextChanged;
				TextBox txtSTCG15Per = _txtSTCG15Per;
				if (txtSTCG15Per != null)
				{
					txtSTCG15Per.TextChanged -= value2;
				}
				_txtSTCG15Per = value;
				txtSTCG15Per = _txtSTCG15Per;
				if (txtSTCG15Per != null)
				{
					txtSTCG15Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSTCG30Per
		{
			get
			{
				return _txtSTCG30Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSTGCAppRate_TextChanged;
				TextBox txtSTCG30Per = _txtSTCG30Per;
				if (txtSTCG30Per != null)
				{
					txtSTCG30Per.TextChanged -= value2;
				}
				_txtSTCG30Per = value;
				txtSTCG30Per = _txtSTCG30Per;
				if (txtSTCG30Per != null)
				{
					txtSTCG30Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtSplIncome
		{
			get
			{
				return _txtSplIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSplIncome = value;
			}
		}

		internal virtual TextBox txtTotalSTCG
		{
			get
			{
				return _txtTotalSTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalSTCG_TextChanged;
				TextBox txtTotalSTCG = _txtTotalSTCG;
				if (txtTotalSTCG != null)
				{
					txtTotalSTCG.TextChanged -= value2;
				}
				_txtTotalSTCG = value;
				txtTotalSTCG = _txtTotalSTCG;
				if (txtTotalSTCG != null)
				{
					txtTotalSTCG.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTotalIncome_TextChanged;
				TextBox txtGrossTotalIncome = _txtGrossTotalIncome;
				if (txtGrossTotalIncome != null)
				{
					txtGrossTotalIncome.TextChanged -= value2;
				}
				_txtGrossTotalIncome = value;
				txtGrossTotalIncome = _txtGrossTotalIncome;
				if (txtGrossTotalIncome != null)
				{
					txtGrossTotalIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtLTCG15Per
		{
			get
			{
				return _txtLTCG15Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtLTCG15Per_TextChanged;
				TextBox txtLTCG15Per = _txtLTCG15Per;
				if (txtLTCG15Per != null)
				{
					txtLTCG15Per.TextChanged -= value2;
				}
				_txtLTCG15Per = value;
				txtLTCG15Per = _txtLTCG15Per;
				if (txtLTCG15Per != null)
				{
					txtLTCG15Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtBfLossesSetOff
		{
			get
			{
				return _txtBfLossesSetOff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtBfLossesSetOff_TextChanged;
				TextBox txtBfLossesSetOff = _txtBfLossesSetOff;
				if (txtBfLossesSetOff != null)
				{
					txtBfLossesSetOff.TextChanged -= value2;
				}
				_txtBfLossesSetOff = value;
				txtBfLossesSetOff = _txtBfLossesSetOff;
				if (txtBfLossesSetOff != null)
				{
					txtBfLossesSetOff.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtLTCG20Per
		{
			get
			{
				return _txtLTCG20Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtLTCG15Per_TextChanged;
				TextBox txtLTCG20Per = _txtLTCG20Per;
				if (txtLTCG20Per != null)
				{
					txtLTCG20Per.TextChanged -= value2;
				}
				_txtLTCG20Per = value;
				txtLTCG20Per = _txtLTCG20Per;
				if (txtLTCG20Per != null)
				{
					txtLTCG20Per.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtBalanceAftSetOff
		{
			get
			{
				return _txtBalanceAftSetOff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtBalanceAftSetOff_TextChanged;
				TextBox txtBalanceAftSetOff = _txtBalanceAftSetOff;
				if (txtBalanceAftSetOff != null)
				{
					txtBalanceAftSetOff.TextChanged -= value2;
				}
				_txtBalanceAftSetOff = value;
				txtBalanceAftSetOff = _txtBalanceAftSetOff;
				if (txtBalanceAftSetOff != null)
				{
					txtBalanceAftSetOff.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtLTCG
		{
			get
			{
				return _txtLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalSTCG_TextChanged;
				TextBox txtLTCG = _txtLTCG;
				if (txtLTCG != null)
				{
					txtLTCG.TextChanged -= value2;
				}
				_txtLTCG = value;
				txtLTCG = _txtLTCG;
				if (txtLTCG != null)
				{
					txtLTCG.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtLossesOfCurrentYear
		{
			get
			{
				return _txtLossesOfCurrentYear;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtLossesOfCurrentYear_TextChanged;
				TextBox txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
				if (txtLossesOfCurrentYear != null)
				{
					txtLossesOfCurrentYear.TextChanged -= value2;
				}
				_txtLossesOfCurrentYear = value;
				txtLossesOfCurrentYear = _txtLossesOfCurrentYear;
				if (txtLossesOfCurrentYear != null)
				{
					txtLossesOfCurrentYear.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtTotalOtherSourceIncome
		{
			get
			{
				return _txtTotalOtherSourceIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalOtherSourceIncome_TextChanged;
				TextBox txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
				if (txtTotalOtherSourceIncome != null)
				{
					txtTotalOtherSourceIncome.TextChanged -= value2;
				}
				_txtTotalOtherSourceIncome = value;
				txtTotalOtherSourceIncome = _txtTotalOtherSourceIncome;
				if (txtTotalOtherSourceIncome != null)
				{
					txtTotalOtherSourceIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtRaceHorseIncome
		{
			get
			{
				return _txtRaceHorseIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtRaceHorseIncome_TextChanged;
				TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
				if (txtRaceHorseIncome != null)
				{
					txtRaceHorseIncome.TextChanged -= value2;
				}
				_txtRaceHorseIncome = value;
				txtRaceHorseIncome = _txtRaceHorseIncome;
				if (txtRaceHorseIncome != null)
				{
					txtRaceHorseIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCGIncome
		{
			get
			{
				return _txtCGIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtVDACG_TextChanged;
				TextBox txtCGIncome = _txtCGIncome;
				if (txtCGIncome != null)
				{
					txtCGIncome.TextChanged -= value2;
				}
				_txtCGIncome = value;
				txtCGIncome = _txtCGIncome;
				if (txtCGIncome != null)
				{
					txtCGIncome.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtIncSplRate
		{
			get
			{
				return _txtIncSplRate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtIncSplRate_TextChanged;
				TextBox txtIncSplRate = _txtIncSplRate;
				if (txtIncSplRate != null)
				{
					txtIncSplRate.TextChanged -= value2;
				}
				_txtIncSplRate = value;
				txtIncSplRate = _txtIncSplRate;
				if (txtIncSplRate != null)
				{
					txtIncSplRate.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label37
		{
			get
			{
				return _Label37;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}

		internal virtual TextBox txtOtherIncome
		{
			get
			{
				return _txtOtherIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOtherIncome_TextChanged;
				TextBox txtOtherIncome = _txtOtherIncome;
				if (txtOtherIncome != null)
				{
					txtOtherIncome.TextChanged -= value2;
				}
				_txtOtherIncome = value;
				txtOtherIncome = _txtOtherIncome;
				if (txtOtherIncome != null)
				{
					txtOtherIncome.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label38
		{
			get
			{
				return _Label38;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label38 = value;
			}
		}

		internal virtual Label Label39
		{
			get
			{
				return _Label39;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}

		internal virtual Label Label40
		{
			get
			{
				return _Label40;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}

		internal virtual Label Label60
		{
			get
			{
				return _Label60;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label60 = value;
			}
		}

		internal virtual Label Label41
		{
			get
			{
				return _Label41;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}

		internal virtual Label Label42
		{
			get
			{
				return _Label42;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}

		internal virtual Label Label58
		{
			get
			{
				return _Label58;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}

		internal virtual Label Label43
		{
			get
			{
				return _Label43;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}

		internal virtual Label Label57
		{
			get
			{
				return _Label57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
			}
		}

		internal virtual Label Label51
		{
			get
			{
				return _Label51;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}

		internal virtual Label Label56
		{
			get
			{
				return _Label56;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}

		internal virtual Label Label52
		{
			get
			{
				return _Label52;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}

		internal virtual Label Label55
		{
			get
			{
				return _Label55;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}

		internal virtual Label Label53
		{
			get
			{
				return _Label53;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}

		internal virtual Label Label54
		{
			get
			{
				return _Label54;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}

		internal virtual TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage3 = value;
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
				EventHandler value2 = txtTaxPayable115JD_TextChanged;
				TextBox txtTaxPayable115JD = _txtTaxPayable115JD;
				if (txtTaxPayable115JD != null)
				{
					txtTaxPayable115JD.TextChanged -= value2;
				}
				_txtTaxPayable115JD = value;
				txtTaxPayable115JD = _txtTaxPayable115JD;
				if (txtTaxPayable115JD != null)
				{
					txtTaxPayable115JD.TextChanged += value2;
				}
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

		internal virtual TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPaid115JD_TextChanged;
				TextBox txtTaxPaid115JD = _txtTaxPaid115JD;
				if (txtTaxPaid115JD != null)
				{
					txtTaxPaid115JD.TextChanged -= value2;
				}
				_txtTaxPaid115JD = value;
				txtTaxPaid115JD = _txtTaxPaid115JD;
				if (txtTaxPaid115JD != null)
				{
					txtTaxPaid115JD.TextChanged += value2;
				}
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

		internal virtual TextBox txtGrossTaxPayable
		{
			get
			{
				return _txtGrossTaxPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxPayable_TextChanged;
				TextBox txtGrossTaxPayable = _txtGrossTaxPayable;
				if (txtGrossTaxPayable != null)
				{
					txtGrossTaxPayable.TextChanged -= value2;
				}
				_txtGrossTaxPayable = value;
				txtGrossTaxPayable = _txtGrossTaxPayable;
				if (txtGrossTaxPayable != null)
				{
					txtGrossTaxPayable.TextChanged += value2;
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

		internal virtual TextBox txtdeemedTax
		{
			get
			{
				return _txtdeemedTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtdeemedTax_TextChanged;
				TextBox txtdeemedTax = _txtdeemedTax;
				if (txtdeemedTax != null)
				{
					txtdeemedTax.TextChanged -= value2;
				}
				_txtdeemedTax = value;
				txtdeemedTax = _txtdeemedTax;
				if (txtdeemedTax != null)
				{
					txtdeemedTax.TextChanged += value2;
				}
			}
		}
	}
}
