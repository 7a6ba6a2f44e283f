using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR1U_24 : global::System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationD")]
		private global::System.Windows.Forms.TextBox _txtOthDonationD;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationd")]
		private global::System.Windows.Forms.TextBox _txtCashDonationd;

		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage9")]
		private global::System.Windows.Forms.TabPage _TabPage9;

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGA")]
		private global::FarPoint.Win.Spread.FpSpread _spr80GGA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr80GGA_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _spr80GGA_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label65")]
		private global::System.Windows.Forms.Label _Label65;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGAOthMode")]
		private global::System.Windows.Forms.TextBox _txt80GGAOthMode;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGACash")]
		private global::System.Windows.Forms.TextBox _txt80GGACash;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGAEligibleDon")]
		private global::System.Windows.Forms.TextBox _txt80GGAEligibleDon;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80GGADonation")]
		private global::System.Windows.Forms.TextBox _txt80GGADonation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboReturnType")]
		private global::System.Windows.Forms.ComboBox _cboReturnType;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label22")]
		private global::System.Windows.Forms.Label _Label22;

		[System.Runtime.CompilerServices.AccessedThroughProperty("LinkLabel1")]
		private global::System.Windows.Forms.LinkLabel _LinkLabel1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label75")]
		private global::System.Windows.Forms.Label _Label75;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboElectric")]
		private global::System.Windows.Forms.ComboBox _cboElectric;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboTravelExpenses")]
		private global::System.Windows.Forms.ComboBox _cboTravelExpenses;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtElectric")]
		private global::System.Windows.Forms.TextBox _txtElectric;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTravelExpenses")]
		private global::System.Windows.Forms.TextBox _txtTravelExpenses;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label103")]
		private global::System.Windows.Forms.Label _Label103;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label27")]
		private global::System.Windows.Forms.Label _Label27;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label91")]
		private global::System.Windows.Forms.Label _Label91;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboSevenProvo")]
		private global::System.Windows.Forms.ComboBox _cboSevenProvo;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label87")]
		private global::System.Windows.Forms.Label _Label87;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label70")]
		private global::System.Windows.Forms.Label _Label70;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label113")]
		private global::System.Windows.Forms.Label _Label113;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label114")]
		private global::System.Windows.Forms.Label _Label114;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label107")]
		private global::System.Windows.Forms.Label _Label107;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label79")]
		private global::System.Windows.Forms.Label _Label79;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label74")]
		private global::System.Windows.Forms.Label _Label74;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label115")]
		private global::System.Windows.Forms.Label _Label115;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label116")]
		private global::System.Windows.Forms.Label _Label116;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label117")]
		private global::System.Windows.Forms.Label _Label117;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label118")]
		private global::System.Windows.Forms.Label _Label118;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label119")]
		private global::System.Windows.Forms.Label _Label119;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label120")]
		private global::System.Windows.Forms.Label _Label120;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label121")]
		private global::System.Windows.Forms.Label _Label121;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label122")]
		private global::System.Windows.Forms.Label _Label122;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label123")]
		private global::System.Windows.Forms.Label _Label123;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtMedicalExpParentsSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtMedicalExpParentsSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpParentsSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpParentsSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremParentsSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtHlthInsPremParentsSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpParents")]
		private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremParents")]
		private global::System.Windows.Forms.TextBox _txtHlthInsPremParents;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtMedicalExpSlfFamSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpSlfFamSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtHlthInsPremSlfFamSrCtzn")]
		private global::System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPrevHlthChckUpSlfFam")]
		private global::System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtHealthInsPremSlfFam")]
		private global::System.Windows.Forms.TextBox _txtHealthInsPremSlfFam;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtEligibleAmountOfDedn")]
		private global::System.Windows.Forms.TextBox _txtEligibleAmountOfDedn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboParentsSeniorCitizenFlag")]
		private global::System.Windows.Forms.ComboBox _cboParentsSeniorCitizenFlag;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboSeniorCitizenFlag")]
		private global::System.Windows.Forms.ComboBox _cboSeniorCitizenFlag;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtSelfAndFamily")]
		private global::System.Windows.Forms.TextBox _txtSelfAndFamily;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtSelfAndFamilySeniorCitizen")]
		private global::System.Windows.Forms.TextBox _txtSelfAndFamilySeniorCitizen;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtParentsSeniorCitizen")]
		private global::System.Windows.Forms.TextBox _txtParentsSeniorCitizen;

		internal virtual global::System.Windows.Forms.TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOthDonationA_TextChanged;
				TextBox txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged -= handler;
				}
				_txtOthDonationD = value;
				txtOthDonationD = _txtOthDonationD;
				if (txtOthDonationD != null)
				{
					txtOthDonationD.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtCashDonationA_TextChanged;
				TextBox txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged -= handler;
				}
				_txtCashDonationd = value;
				txtCashDonationd = _txtCashDonationd;
				if (txtCashDonationd != null)
				{
					txtCashDonationd.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage9
		{
			get
			{
				return _TabPage9;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage9 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread spr80GGA
		{
			get
			{
				return _spr80GGA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80GGA_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80GGA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80GGA_EditChange;
				MouseEventHandler mouseDownHandler = spr80GGA_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= advanceHandler;
					fpSpread.Change -= changeHandler;
					fpSpread.EditChange -= editChangeHandler;
					fpSpread.MouseDown -= mouseDownHandler;
				}
				_spr80GGA = value;
				fpSpread = _spr80GGA;
				if (fpSpread != null)
				{
					fpSpread.Advance += advanceHandler;
					fpSpread.Change += changeHandler;
					fpSpread.EditChange += editChangeHandler;
					fpSpread.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
		{
			get
			{
				return _spr80GGA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGA_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label65
		{
			get
			{
				return _Label65;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label65 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGAOthMode
		{
			get
			{
				return _txt80GGAOthMode;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGAOthMode = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGACash
		{
			get
			{
				return _txt80GGACash;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGACash = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGAEligibleDon
		{
			get
			{
				return _txt80GGAEligibleDon;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGAEligibleDon = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txt80GGADonation
		{
			get
			{
				return _txt80GGADonation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGADonation = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboReturnType
		{
			get
			{
				return _cboReturnType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboReturnType = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label22
		{
			get
			{
				return _Label22;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label22 = value;
			}
		}

		internal virtual global::System.Windows.Forms.LinkLabel LinkLabel1
		{
			get
			{
				return _LinkLabel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_LinkLabel1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label75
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

		internal virtual global::System.Windows.Forms.ComboBox cboElectric
		{
			get
			{
				return _cboElectric;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboElectric = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboTravelExpenses
		{
			get
			{
				return _cboTravelExpenses;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboTravelExpenses = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtElectric
		{
			get
			{
				return _txtElectric;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtElectric = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTravelExpenses
		{
			get
			{
				return _txtTravelExpenses;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTravelExpenses = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label103
		{
			get
			{
				return _Label103;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label103 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label27
		{
			get
			{
				return _Label27;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label27 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label91
		{
			get
			{
				return _Label91;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label91 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSevenProvo
		{
			get
			{
				return _cboSevenProvo;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = cboSevenProvo_SelectedIndexChanged;
				ComboBox cboSevenProvo = _cboSevenProvo;
				if (cboSevenProvo != null)
				{
					cboSevenProvo.SelectedIndexChanged -= handler;
				}
				_cboSevenProvo = value;
				cboSevenProvo = _cboSevenProvo;
				if (cboSevenProvo != null)
				{
					cboSevenProvo.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label87
		{
			get
			{
				return _Label87;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label87 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label70
		{
			get
			{
				return _Label70;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label70 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label113
		{
			get
			{
				return _Label113;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label113 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label114
		{
			get
			{
				return _Label114;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label114 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label107
		{
			get
			{
				return _Label107;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label107 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label79
		{
			get
			{
				return _Label79;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label79 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label74
		{
			get
			{
				return _Label74;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label74 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label115
		{
			get
			{
				return _Label115;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label115 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label116
		{
			get
			{
				return _Label116;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label116 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label117
		{
			get
			{
				return _Label117;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label117 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label118
		{
			get
			{
				return _Label118;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label118 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label119
		{
			get
			{
				return _Label119;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label119 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label120
		{
			get
			{
				return _Label120;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label120 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label121
		{
			get
			{
				return _Label121;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label121 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label122
		{
			get
			{
				return _Label122;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label122 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label123
		{
			get
			{
				return _Label123;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label123 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtMedicalExpParentsSrCtzn
		{
			get
			{
				return _txtMedicalExpParentsSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
				if (txtMedicalExpParentsSrCtzn != null)
				{
					txtMedicalExpParentsSrCtzn.TextChanged -= handler;
				}
				_txtMedicalExpParentsSrCtzn = value;
				txtMedicalExpParentsSrCtzn = _txtMedicalExpParentsSrCtzn;
				if (txtMedicalExpParentsSrCtzn != null)
				{
					txtMedicalExpParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParentsSrCtzn
		{
			get
			{
				return _txtPrevHlthChckUpParentsSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
				if (txtPrevHlthChckUpParentsSrCtzn != null)
				{
					txtPrevHlthChckUpParentsSrCtzn.TextChanged -= handler;
				}
				_txtPrevHlthChckUpParentsSrCtzn = value;
				txtPrevHlthChckUpParentsSrCtzn = _txtPrevHlthChckUpParentsSrCtzn;
				if (txtPrevHlthChckUpParentsSrCtzn != null)
				{
					txtPrevHlthChckUpParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParentsSrCtzn
		{
			get
			{
				return _txtHlthInsPremParentsSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParentsSrCtzn_TextChanged;
				TextBox txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
				if (txtHlthInsPremParentsSrCtzn != null)
				{
					txtHlthInsPremParentsSrCtzn.TextChanged -= handler;
				}
				_txtHlthInsPremParentsSrCtzn = value;
				txtHlthInsPremParentsSrCtzn = _txtHlthInsPremParentsSrCtzn;
				if (txtHlthInsPremParentsSrCtzn != null)
				{
					txtHlthInsPremParentsSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpParents
		{
			get
			{
				return _txtPrevHlthChckUpParents;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParents_TextChanged;
				TextBox txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
				if (txtPrevHlthChckUpParents != null)
				{
					txtPrevHlthChckUpParents.TextChanged -= handler;
				}
				_txtPrevHlthChckUpParents = value;
				txtPrevHlthChckUpParents = _txtPrevHlthChckUpParents;
				if (txtPrevHlthChckUpParents != null)
				{
					txtPrevHlthChckUpParents.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremParents
		{
			get
			{
				return _txtHlthInsPremParents;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremParents_TextChanged;
				TextBox txtHlthInsPremParents = _txtHlthInsPremParents;
				if (txtHlthInsPremParents != null)
				{
					txtHlthInsPremParents.TextChanged -= handler;
				}
				_txtHlthInsPremParents = value;
				txtHlthInsPremParents = _txtHlthInsPremParents;
				if (txtHlthInsPremParents != null)
				{
					txtHlthInsPremParents.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
		{
			get
			{
				return _txtMedicalExpSlfFamSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
				if (txtMedicalExpSlfFamSrCtzn != null)
				{
					txtMedicalExpSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtMedicalExpSlfFamSrCtzn = value;
				txtMedicalExpSlfFamSrCtzn = _txtMedicalExpSlfFamSrCtzn;
				if (txtMedicalExpSlfFamSrCtzn != null)
				{
					txtMedicalExpSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
		{
			get
			{
				return _txtPrevHlthChckUpSlfFamSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
				if (txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtPrevHlthChckUpSlfFamSrCtzn = value;
				txtPrevHlthChckUpSlfFamSrCtzn = _txtPrevHlthChckUpSlfFamSrCtzn;
				if (txtPrevHlthChckUpSlfFamSrCtzn != null)
				{
					txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
		{
			get
			{
				return _txtHlthInsPremSlfFamSrCtzn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHlthInsPremSlfFamSrCtzn_TextChanged;
				TextBox txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
				if (txtHlthInsPremSlfFamSrCtzn != null)
				{
					txtHlthInsPremSlfFamSrCtzn.TextChanged -= handler;
				}
				_txtHlthInsPremSlfFamSrCtzn = value;
				txtHlthInsPremSlfFamSrCtzn = _txtHlthInsPremSlfFamSrCtzn;
				if (txtHlthInsPremSlfFamSrCtzn != null)
				{
					txtHlthInsPremSlfFamSrCtzn.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
		{
			get
			{
				return _txtPrevHlthChckUpSlfFam;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				TextBox txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
				if (txtPrevHlthChckUpSlfFam != null)
				{
					txtPrevHlthChckUpSlfFam.TextChanged -= handler;
				}
				_txtPrevHlthChckUpSlfFam = value;
				txtPrevHlthChckUpSlfFam = _txtPrevHlthChckUpSlfFam;
				if (txtPrevHlthChckUpSlfFam != null)
				{
					txtPrevHlthChckUpSlfFam.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtHealthInsPremSlfFam
		{
			get
			{
				return _txtHealthInsPremSlfFam;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtHealthInsPremSlfFam_TextChanged;
				TextBox txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
				if (txtHealthInsPremSlfFam != null)
				{
					txtHealthInsPremSlfFam.TextChanged -= handler;
				}
				_txtHealthInsPremSlfFam = value;
				txtHealthInsPremSlfFam = _txtHealthInsPremSlfFam;
				if (txtHealthInsPremSlfFam != null)
				{
					txtHealthInsPremSlfFam.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtEligibleAmountOfDedn
		{
			get
			{
				return _txtEligibleAmountOfDedn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtEligibleAmountOfDedn = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboParentsSeniorCitizenFlag
		{
			get
			{
				return _cboParentsSeniorCitizenFlag;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = cboParentsSeniorCitizenFlag_SelectedIndexChanged;
				ComboBox cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
				if (cboParentsSeniorCitizenFlag != null)
				{
					cboParentsSeniorCitizenFlag.SelectedIndexChanged -= handler;
				}
				_cboParentsSeniorCitizenFlag = value;
				cboParentsSeniorCitizenFlag = _cboParentsSeniorCitizenFlag;
				if (cboParentsSeniorCitizenFlag != null)
				{
					cboParentsSeniorCitizenFlag.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboSeniorCitizenFlag
		{
			get
			{
				return _cboSeniorCitizenFlag;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = cboSeniorCitizenFlag_SelectedIndexChanged;
				ComboBox cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
				if (cboSeniorCitizenFlag != null)
				{
					cboSeniorCitizenFlag.SelectedIndexChanged -= handler;
				}
				_cboSeniorCitizenFlag = value;
				cboSeniorCitizenFlag = _cboSeniorCitizenFlag;
				if (cboSeniorCitizenFlag != null)
				{
					cboSeniorCitizenFlag.SelectedIndexChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamily
		{
			get
			{
				return _txtSelfAndFamily;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtSelfAndFamily_TextChanged;
				TextBox txtSelfAndFamily = _txtSelfAndFamily;
				if (txtSelfAndFamily != null)
				{
					txtSelfAndFamily.TextChanged -= handler;
				}
				_txtSelfAndFamily = value;
				txtSelfAndFamily = _txtSelfAndFamily;
				if (txtSelfAndFamily != null)
				{
					txtSelfAndFamily.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSelfAndFamilySeniorCitizen
		{
			get
			{
				return _txtSelfAndFamilySeniorCitizen;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtSelfAndFamily_TextChanged;
				TextBox txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
				if (txtSelfAndFamilySeniorCitizen != null)
				{
					txtSelfAndFamilySeniorCitizen.TextChanged -= handler;
				}
				_txtSelfAndFamilySeniorCitizen = value;
				txtSelfAndFamilySeniorCitizen = _txtSelfAndFamilySeniorCitizen;
				if (txtSelfAndFamilySeniorCitizen != null)
				{
					txtSelfAndFamilySeniorCitizen.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtParentsSeniorCitizen
		{
			get
			{
				return _txtParentsSeniorCitizen;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtSelfAndFamily_TextChanged;
				TextBox txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
				if (txtParentsSeniorCitizen != null)
				{
					txtParentsSeniorCitizen.TextChanged -= handler;
				}
				_txtParentsSeniorCitizen = value;
				txtParentsSeniorCitizen = _txtParentsSeniorCitizen;
				if (txtParentsSeniorCitizen != null)
				{
					txtParentsSeniorCitizen.TextChanged += handler;
				}
			}
		}
	}
}
